' Menu handlers on the MIS report form that each set the From/To date pickers to a preset period
' and then refresh the selected report. The dates come from clsApp.DatePeriod: its Next and
' Current members give month, year, week and today ranges, and a FinancialYear instance gives the
' next, previous and current financial year. Every handler shares one sequence: show the wait
' cursor, get the range, tick and fill dtpFromDate and dtpToDate, check the node selected in
' tvMIS, then run six wp_ routines in a fixed order. The pickers are written before the report
' checks, so a rejected click still leaves the new range on screen. The Finally block puts back
' the arrow cursor on every path.
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the filter to the next month. The two Date locals are passed in uninitialised and the
    ''' handler relies on the call writing the range back through them, since they go straight into
    ''' the pickers.
    ''' </summary>
    Private Sub tsmiNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextMonth.Click
        Dim ldtFrom As Date, ldtToDate As Date
        ' The wait cursor is set outside the Try, but the Finally below restores the arrow even
        ' when an Exit Sub inside the Try leaves early.
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            Call clsApp.DatePeriod.Next.Month(ldtFrom, ldtToDate)
            ' Both pickers are ticked and filled before any report validation, so these dates stay
            ' on the form even if the checks below stop the refresh.
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            ' With no tree node selected there is nothing to query, so the handler warns and
            ' leaves after only updating the pickers.
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' Nodes are matched by their Name text. Names "0" and "10" through "15" are refused
            ' with a message, and any other name goes on to the query. For example, a node named
            ' "12" stops here, while "1" or "16" continues.
            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            ' The same six calls, in this order, run in all nine handlers. If a step is added,
            ' removed or reordered in one handler, the others must change in the same way so the
            ' menus behave alike.
            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            ' Any exception from the period calculation, the picker assignments or the refresh
            ' sequence ends up here. The remaining wp_ steps are skipped, and the pickers may
            ' already hold the new range.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Next-year counterpart of the month handler. Only the DatePeriod call differs: it uses
    ''' Next.Year.
    ''' </summary>
    Private Sub tsmiNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextYear.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            ' Fills the same two locals with the next calendar-year range that the pickers receive
            ' below.
            Call clsApp.DatePeriod.Next.Year(ldtFrom, ldtToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Financial-year handlers create a FinancialYear object for each click, whereas the other
    ''' handlers call through clsApp.DatePeriod.Next or Current directly.
    ''' </summary>
    Private Sub tsmiFinanNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanNext.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim lcFinancial As clsApp.DatePeriod.FinancialYear
        Try
            lcFinancial = New clsApp.DatePeriod.FinancialYear
            ' Next fills the from and to dates through its arguments, the same way the other
            ' period calls do.
            Call lcFinancial.Next(ldtFrom, ldtToDate)
            ' The object is needed only to produce the two dates, so the reference is dropped as
            ' soon as they are read.
            lcFinancial = Nothing
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Previous financial year. Apart from calling Previous instead of Next, it matches the
    ''' next-financial-year handler.
    ''' </summary>
    Private Sub tsmiFinanPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanPrevious.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim lcFinancial As clsApp.DatePeriod.FinancialYear
        Try
            lcFinancial = New clsApp.DatePeriod.FinancialYear
            Call lcFinancial.Previous(ldtFrom, ldtToDate)
            ' The instance is released straight after Previous, before the pickers or the tree are
            ' touched.
            lcFinancial = Nothing
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' The same excluded node names as in the other handlers. Adding a report that ignores
            ' dates means extending this list in all nine places.
            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Current financial year, built the same way as the previous and next handlers.
    ''' </summary>
    Private Sub tsmiFinanCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanCurrent.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim lcFinancial As clsApp.DatePeriod.FinancialYear
        Try
            lcFinancial = New clsApp.DatePeriod.FinancialYear
            ' Current supplies the range for the financial year that the FinancialYear class
            ' treats as now.
            Call lcFinancial.Current(ldtFrom, ldtToDate)
            lcFinancial = Nothing
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Current week. The range comes from DatePeriod.Current.Week and the handling is otherwise the
    ''' same as the other handlers.
    ''' </summary>
    Private Sub tsmiCurWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurWeek.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            Call clsApp.DatePeriod.Current.Week(ldtFrom, ldtToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            ' This check runs after the pickers are filled, so choosing a period with no report
            ' selected still changes the date filter.
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Select Case Me.tvMIS.SelectedNode.Name

                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Current calendar year, through DatePeriod.Current.Year.
    ''' </summary>
    Private Sub tsmiCurYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurYear.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            Call clsApp.DatePeriod.Current.Year(ldtFrom, ldtToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            ' Same guard as the other handlers: without a selected node the wp_ routines are never
            ' called.
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Select Case Me.tvMIS.SelectedNode.Name

                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub


    ''' <summary>
    ''' Today's range, as returned by DatePeriod.Current.Today. Both bounds come from that call
    ''' rather than being set here.
    ''' </summary>
    Private Sub tsmiCurToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurToday.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try
            Call clsApp.DatePeriod.Current.Today(ldtFrom, ldtToDate)
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            ' Both assignments use the values returned above. For a single-day range, the from and
            ' to pickers would show the same date.
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Select Case Me.tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub


    ''' <summary>
    ''' Current month, through DatePeriod.Current.Month, after which the shared checks and refresh
    ''' follow.
    ''' </summary>
    Private Sub tsmiCurMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurMonth.Click
        Dim ldtFrom As Date, ldtToDate As Date
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Try

            Call clsApp.DatePeriod.Current.Month(ldtFrom, ldtToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ldtFrom
            Me.dtpToDate.Value = ldtToDate
            If Me.tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' The name test is the last gate before the refresh sequence. Only names outside the
            ' excluded list reach wp_SetCustomTitle.
            Select Case Me.tvMIS.SelectedNode.Name

                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
            End Select

            ' The refresh starts only after both gates pass. Once it starts, a failure in any step
            ' goes to the Catch and skips the steps after it.
            Call wp_SetCustomTitle()
            Call wp_Query()
            Call wp_AddTableStyle()
            Call wp_CalculatePercentage()
            Call wp_SetTitle()
            Call wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Restores the normal cursor whether the refresh finished, exited early or raised an
            ' error.
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Try
    End Sub

End Class
