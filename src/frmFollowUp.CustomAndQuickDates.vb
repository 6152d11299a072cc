' Drives the follow-up form's date filter. A collapsible custom-search panel holds two checkable
' date pickers, and a quick-date menu fills those pickers with preset ranges from
' clsApp.DatePeriod. The pickers are the only shared state: the menu items and wp_SetCurrentMonth
' write to them but start no query. Of the methods here, only btnFilter_Click calls
' wp_FillByDateFilter, and it then rebuilds the lblFiltered caption from the same pickers. Every
' handler catches any exception and shows it in a message box titled QuotationTracker rather than
' letting it propagate.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Custom Search "

    ''' <summary>
    ''' Toggles the custom-search panel. Opening it expands it, places it, moves focus to the
    ''' from-date picker and hides SearchBox. Closing it hides only the panel and sends focus to
    ''' txtEnqName, so SearchBox stays hidden until some other code shows it again.
    ''' </summary>
    Private Sub tsmiCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCustom.Click
        Try
            If Not Me.uegbCustomSearch.Visible Then
                Me.uegbCustomSearch.Visible = True
                Me.uegbCustomSearch.Expanded = True
                ' Anchors the panel 850 pixels left of the tool strip's right edge and 10 pixels
                ' below its top, so its position follows the tool strip rather than staying at a
                ' fixed point on the form.
                Me.uegbCustomSearch.Location = New System.Drawing.Point(Me.TlStrip.Right - 850, Me.TlStrip.Top + 10)
                Me.dtpFromDate.Focus()
                Me.SearchBox.Visible = False
            Else
                Me.uegbCustomSearch.Visible = False
                Me.txtEnqName.Focus()
            End If

            ' Runs in both branches, so the form scrolls back to the top whenever the panel is
            ' toggled.
            Me.VerticalScroll.Value = 0

        Catch ex As Exception
            ' Exceptions are reported, not rethrown, so a failure part way through leaves the
            ' panel in whatever state the earlier statements produced.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the caption from the pickers' Checked flags and values as they stand when it runs.
    ''' btnFilter_Click calls it right after the fill, so the caption describes the query just made.
    ''' Each checked bound is formatted as dd-MMM-yy: a two-digit day, an abbreviated month name and
    ''' a two-digit year.
    ''' </summary>
    Private Sub wp_Set_DateFilter_Title()
        ' The wait cursor is set outside the Try and reset after it, so the arrow returns even
        ' when an exception is caught and shown.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' There are four cases: both bounds checked describe a period, from only gives an open
            ' start, to only gives an open end, and neither checked gives the unfiltered caption.
            If Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                Me.lblFiltered.Text = "Followup date for the period " & Format(dtpFromDate.Value, "dd-MMM-yy") & " to " & Format(dtpToDate.Value, "dd-MMM-yy")
            ElseIf Me.dtpFromDate.Checked And Not Me.dtpToDate.Checked Then
                Me.lblFiltered.Text = "Followup date form " & Format(dtpFromDate.Value, "dd-MMM-yy")
            ElseIf Not Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                Me.lblFiltered.Text = "Followup date till " & Format(dtpToDate.Value, "dd-MMM-yy")
            Else
                Me.lblFiltered.Text = "All Followups"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            ' These are declared As Object so an unchecked picker can be passed on as Nothing. In
            ' Visual Basic, assigning Nothing to a DateTime would store DateTime.MinValue, which
            ' could not be told apart from a real date.
            Dim _FromDate As Object
            Dim _ToDate As Object
            If Me.dtpFromDate.Checked Then _FromDate = Me.dtpFromDate.Value Else _FromDate = Nothing
            If Me.dtpToDate.Checked Then _ToDate = Me.dtpToDate.Value Else _ToDate = Nothing
            ' The fill runs first and the caption second, and this handler always passes False as
            ' the third argument.
            wp_FillByDateFilter(_FromDate, _ToDate, False)
            wp_Set_DateFilter_Title()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Passes two locals to clsApp.DatePeriod.Current.Today, copies them into the pickers and
    ''' checks both, so the next filter uses both bounds. Unlike the menu handlers, it assigns Value
    ''' before Checked.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim _FromDate As DateTime
            Dim _ToDate As DateTime

            clsApp.DatePeriod.Current.Today(_FromDate, _ToDate)
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Hides the panel without clearing the pickers or rerunning the fill, so the current grid
    ''' contents and caption stay as they were.
    ''' </summary>
    Private Sub btncusClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncusClose.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.uegbCustomSearch.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " Date Quick Menu "

    ''' <summary>
    ''' Shows the quick-date context menu attached to btnDateQ, offset 10 pixels right and 15 pixels
    ''' down from the button's top-left corner.
    ''' </summary>
    Private Sub btnDateQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDateQ.Click
        Try
            Me.cmsQuickDateQ.Show(Me.btnDateQ, 10, 15)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#Region " Previous Date "

    ''' <summary>
    ''' Every quick-date handler follows one pattern: pass two locals to a clsApp.DatePeriod member,
    ''' check both pickers, then copy the locals into them. None of these handlers calls
    ''' wp_FillByDateFilter or wp_Set_DateFilter_Title, so the preset is only staged until btnFilter
    ''' is clicked.
    ''' </summary>
    Private Sub tsmiQPreviousWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQPreviousWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            ' This call comes before any picker is touched, so if it throws, both pickers keep
            ' their earlier values and Checked flags.
            clsApp.DatePeriod.Previous.Week(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern as the previous-week handler, with the range supplied by Previous.Month.
    ''' </summary>
    Private Sub tsmiQPreviousMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQPreviousMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Previous.Month(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pattern, with the range supplied by Previous.Year.
    ''' </summary>
    Private Sub tsmiQPreviousYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQPreviousYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Previous.Year(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Current Date "

    ''' <summary>
    ''' Uses the same Current.Today call as wp_SetCurrentMonth but checks the pickers before
    ''' assigning their values.
    ''' </summary>
    Private Sub tsmiQCurrentToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Current.Today(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The current-period group calls members of clsApp.DatePeriod.Current directly, as the
    ''' previous and next groups do with their own members.
    ''' </summary>
    Private Sub tsmiQCurrentWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Current.Week(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQCurrentMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Current.Month(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQCurrentYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Current.Year(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Next Date "

    ''' <summary>
    ''' The forward-looking presets come from clsApp.DatePeriod.Next and, like the others, only fill
    ''' the pickers.
    ''' </summary>
    Private Sub tsmiQNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Next.Week(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Next.Month(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            clsApp.DatePeriod.Next.Year(_FromDate, _ToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Financial Year "
    ''' <summary>
    ''' Unlike the other groups, the financial-year presets create a new
    ''' clsApp.DatePeriod.FinancialYear and call Previous, Current or Next on that instance. The
    ''' instance is not kept after the With block ends, so nothing carries over between clicks.
    ''' </summary>
    Private Sub tsmiQFinancialYearPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            ' The With block exists only to make this single call on the new instance.
            With New clsApp.DatePeriod.FinancialYear
                .Previous(_FromDate, _ToDate)
            End With
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same instance pattern as the previous financial year, calling Current.
    ''' </summary>
    Private Sub tsmiQFinancialYearCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            With New clsApp.DatePeriod.FinancialYear
                .Current(_FromDate, _ToDate)
            End With
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same instance pattern, calling Next.
    ''' </summary>
    Private Sub tsmiQFinancialYearNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim _FromDate As DateTime
        Dim _ToDate As DateTime

        Try
            With New clsApp.DatePeriod.FinancialYear
                .Next(_FromDate, _ToDate)
            End With
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = _FromDate
            Me.dtpToDate.Value = _ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Unchecks both pickers but leaves their values alone. The next btnFilter click therefore
    ''' passes Nothing for both bounds and the caption reads All Followups, while rechecking a
    ''' picker restores its old date.
    ''' </summary>
    Private Sub tsmiQAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQAll.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.dtpFromDate.Checked = False
            Me.dtpToDate.Checked = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " Grid "
    Private Sub grdEnquiry_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellContentClick

    End Sub

    Private Sub grdEnquiry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdEnquiry.KeyPress

    End Sub
#End Region
End Class
