' Drives the form's date-filter panel. Menu items fill the from and to date pickers with a preset
' period and rerun the search, and the Filter button reruns it with whatever the user set. Each
' preset handler gets start and end dates by reference from clsApp.DatePeriod, checks both
' pickers, clears the name box and calls wp_ShowCustomDateFilter. That method builds and runs the
' query in wp_ShowDateFilter and then rewrites the heading in wp_Set_DateFilter_Title. Both read
' the same shared state: lg_Edition, CallingFrm, wl_Title_empID, wl_Title_TeamID, cboDateFilter
' and the two pickers, so the grid and its heading describe the same filter.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Variables & Property"

#End Region

#Region "Date filter"

    ''' <summary>
    ''' Toggles the floating filter panel. BringToFront runs in both branches. When the panel is
    ''' hidden, it is shown, expanded, placed relative to the toolstrip, the date-type combo is
    ''' focused and SearchBox is hidden. When it is shown, it is hidden again.
    ''' </summary>
    Private Sub tsmiCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCustom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbDateFilter.BringToFront()
            If uegbDateFilter.Visible = False Then
                uegbDateFilter.Visible = True
                uegbDateFilter.Expanded = True
                ' The panel sits 900 pixels left of the toolstrip's right edge and 10 below its
                ' top. For example, Right=1200 and Top=0 place it at (300, 10). A strip narrower
                ' than 900 pixels gives a negative X.
                uegbDateFilter.Location = New Point(TlStrip.Right - 900, TlStrip.Top + 10)
                Me.cboDateFilter.Focus()
                ' SearchBox is hidden only on opening. Neither this toggle's closing branch nor
                ' btnCloseFilter shows it again.
                SearchBox.Visible = False
            Else
                Me.cboDateFilter.Focus()
                uegbDateFilter.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the panel. The picker values, the name box and the last grid result stay as they
    ''' were.
    ''' </summary>
    Private Sub btnCloseFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbDateFilter.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous-week preset. Like every preset below, it replaces any picker dates the user typed
    ''' and searches at once, without wf_IsValid_DateFilter.
    ''' </summary>
    Private Sub tsmiPreWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Week_start As Date
        Dim wl_Week_end As Date
        Try
            ' Week writes both bounds through its by-reference arguments. The locals hold Date's
            ' default value until this call fills them.
            clsApp.DatePeriod.Previous.Week(wl_Week_start, wl_Week_end)
            ' Both pickers are checked first, so wp_ShowDateFilter takes its two-bound branch (>=
            ' from AND <= to) and the title reads "for the period".
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Week_start
            dtpToDate.Value = wl_Week_end
            ' Clearing the name box drops the enqName Contains condition, so a preset lists every
            ' enquiry in the range for the current scope.
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous-month preset; the bounds come from DatePeriod.Previous.Month.
    ''' </summary>
    Private Sub tsmiPreMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Month_start As Date
        Dim wl_Month_end As Date
        Try
            clsApp.DatePeriod.Previous.Month(wl_Month_start, wl_Month_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Month_start
            dtpToDate.Value = wl_Month_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous-year preset; the bounds come from DatePeriod.Previous.Year.
    ''' </summary>
    Private Sub tsmiPreYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Year_start As Date
        Dim wl_Year_end As Date
        Try
            clsApp.DatePeriod.Previous.Year(wl_Year_start, wl_Year_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Year_start
            dtpToDate.Value = wl_Year_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Today preset. Current.Today fills both bounds, and the pickers show exactly what it returns.
    ''' </summary>
    Private Sub tsmiCurToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Today_start As Date
        Dim wl_Today_end As Date
        Try
            clsApp.DatePeriod.Current.Today(wl_Today_start, wl_Today_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Today_start
            dtpToDate.Value = wl_Today_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current-week preset; the bounds come from DatePeriod.Current.Week.
    ''' </summary>
    Private Sub tsmiCurWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Week_start As Date
        Dim wl_Week_end As Date
        Try
            clsApp.DatePeriod.Current.Week(wl_Week_start, wl_Week_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Week_start
            dtpToDate.Value = wl_Week_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current-month preset. It matches wp_SetCurrentMonth's dates but also clears the name and
    ''' searches.
    ''' </summary>
    Private Sub tsmiCurMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Month_start As Date
        Dim wl_Month_end As Date
        Try
            clsApp.DatePeriod.Current.Month(wl_Month_start, wl_Month_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Month_start
            dtpToDate.Value = wl_Month_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current-year preset; the bounds come from DatePeriod.Current.Year.
    ''' </summary>
    Private Sub tsmiCurYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Year_start As Date
        Dim wl_Year_end As Date
        Try
            clsApp.DatePeriod.Current.Year(wl_Year_start, wl_Year_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Year_start
            dtpToDate.Value = wl_Year_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next-week preset. Forward periods use the same two-bound query, which matches enquiries
    ''' dated ahead of today.
    ''' </summary>
    Private Sub tsmiNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Week_start As Date
        Dim wl_Week_end As Date
        Try
            clsApp.DatePeriod.Next.Week(wl_Week_start, wl_Week_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Week_start
            dtpToDate.Value = wl_Week_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next-month preset; the bounds come from DatePeriod.Next.Month.
    ''' </summary>
    Private Sub tsmiNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Month_start As Date
        Dim wl_Month_end As Date
        Try
            clsApp.DatePeriod.Next.Month(wl_Month_start, wl_Month_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Month_start
            dtpToDate.Value = wl_Month_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next-year preset; the bounds come from DatePeriod.Next.Year.
    ''' </summary>
    Private Sub tsmiNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Year_start As Date
        Dim wl_Year_end As Date
        Try
            clsApp.DatePeriod.Next.Year(wl_Year_start, wl_Year_end)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wl_Year_start
            dtpToDate.Value = wl_Year_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiFinanPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wf_FinancialYear_start As Date
        Dim wf_FinancialYear_end As Date
        Try
            ' FinancialYear is created as an instance, unlike the calendar periods above, which
            ' are called without one. The reference is released right after its bounds are read.
            Dim wl_Financial As New clsApp.DatePeriod.FinancialYear
            wl_Financial.Previous(wf_FinancialYear_start, wf_FinancialYear_end)
            wl_Financial = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wf_FinancialYear_start
            dtpToDate.Value = wf_FinancialYear_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current financial-year preset; the bounds come from FinancialYear.Current.
    ''' </summary>
    Private Sub tsmiFinanCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wf_FinancialYear_start As Date
        Dim wf_FinancialYear_end As Date
        Try
            Dim wl_Financial As New clsApp.DatePeriod.FinancialYear
            wl_Financial.Current(wf_FinancialYear_start, wf_FinancialYear_end)
            wl_Financial = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wf_FinancialYear_start
            dtpToDate.Value = wf_FinancialYear_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next financial-year preset; the bounds come from FinancialYear.Next.
    ''' </summary>
    Private Sub tsmiFinanNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim wf_FinancialYear_start As Date
        Dim wf_FinancialYear_end As Date
        Try
            Dim wl_Financial As New clsApp.DatePeriod.FinancialYear
            wl_Financial.Next(wf_FinancialYear_start, wf_FinancialYear_end)
            wl_Financial = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = wf_FinancialYear_start
            dtpToDate.Value = wf_FinancialYear_end
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs wp_Search(True) instead of wp_ShowDateFilter, so this handler neither reads nor changes
    ''' the pickers or the name box. The heading is then forced to "All Leads" in black, whatever
    ''' the pickers still show.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search(True)
            lblEnqTotal.Visible = True
            lblEnqTotal.Text = "All Leads"
            lblEnqTotal.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The grid is filled first and the heading second, both from the same combo and picker state.
    ''' If wp_ShowDateFilter leaves early on a rejected name, this method still rewrites the
    ''' heading.
    ''' </summary>
    Private Sub wp_ShowCustomDateFilter()
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_ShowDateFilter()
            wp_Set_DateFilter_Title()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the enquiry SELECT from the edition, the caller scope, the name box, the date-type
    ''' combo and the pickers, then fills and styles the grid.
    ''' </summary>
    Private Sub wp_ShowDateFilter()
        ' this procedure control search functionality of transaction
        Dim pl_QueryBuilder As ClsConditionBuilder
        Me.Cursor = Cursors.WaitCursor
        Try

            pl_QueryBuilder = New ClsConditionBuilder
            Dim pl_selectQry As String
            ' Edition 5 joins Team to get tName. Other editions select an empty literal AS tName,
            ' so the grid always receives the same twelve columns.
            If lg_Edition = 5 Then
                ' Lead Date (value 0) uses no base condition. Any other value adds WHERE
                ' enqStatus_syscID<>0, so the Closed Date filter never lists enquiries whose
                ' status is 0.
                If cboDateFilter.SelectedValue = 0 Then 'Enquiry Date
                    pl_selectQry = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " & _
                        " Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName " & _
                        " FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID "
                Else
                    pl_selectQry = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " & _
                        " Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName " & _
                        " FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                        " WHERE Enquiry.enqStatus_syscID<>0 "
                End If
            Else
                pl_selectQry = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " & _
                    " Enquiry.enqMoblie, Enquiry.enqEmail, '' AS tName, Employee.empName " & _
                    " FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID "
            End If

            ' Every condition added below is combined with this base text when GetQuery runs.
            pl_QueryBuilder.BaseQuery = pl_selectQry

            'Filter by Title
            If lg_Edition = 5 Then
                ' Edition 5 scope by CallingFrm. "My" and "Coordinator" pin the employee and add
                ' the team unless wl_Title_TeamID is -1. "Team" always pins the team and adds the
                ' employee unless wl_Title_empID is 0. "Organization" adds nothing when both IDs
                ' are -1 and otherwise acts like "Team". Example: Organization with TeamID 3 and
                ' empID 0 gives only Enquiry.tid = 3. Any other CallingFrm adds no scope
                ' condition.
                Select Case CallingFrm
                    Case "My"
                        pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)
                        If Not wl_Title_TeamID = -1 Then
                            pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                        End If

                    Case "Coordinator"
                        pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)
                        If Not wl_Title_TeamID = -1 Then
                            pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                        Else
                            pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                            pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)
                        End If

                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            'No Condition

                        Else
                            If wl_Title_empID = 0 Then
                                pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                            Else
                                pl_QueryBuilder.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, , True)
                                pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)
                            End If

                        End If

                End Select

            Else
                ' Without edition 5 there is no team condition. "My" always pins the employee.
                ' "Organization" pins it only when wl_Title_empID is positive, so 0 or -1 lists
                ' every employee's enquiries.
                If Me.CallingFrm = "My" Then
                    pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)


                ElseIf Me.CallingFrm = "Organization" Then
                    If wl_Title_empID > 0 Then
                        pl_QueryBuilder.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, , True)
                    End If
                End If
            End If

            ' An empty name box adds no name condition and clears any earlier error icon.
            If txtDateFilterName.Text <> "" Then
                'Check Personname Field for Special CHr
                If HasSpecialChr(txtDateFilterName.Text) = True Then
                    ' Rejected text sets the error icon and exits before the grid is refilled, so
                    ' the previous result stays on screen. The Finally block still restores the
                    ' cursor.
                    ErrNewEnquiry.SetError(txtDateFilterName, "Search Criteria does not allow following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtDateFilterName, "")
                    ' Single quotes are doubled for SQL literal form before the text becomes a
                    ' Contains condition on enqName.
                    pl_QueryBuilder.Add("Enquiry.enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtDateFilterName.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrNewEnquiry.SetError(txtDateFilterName, "")
            End If

            ' Value 0 filters on enqDate and 1 on enqStatusDate. Any other value leaves the field
            ' name empty, and a checked picker would then add a condition with no column.
            Dim wl_DateFilterField As String = ""
            Select Case cboDateFilter.SelectedValue
                Case 0
                    wl_DateFilterField = "enqDate"
                Case 1
                    wl_DateFilterField = "enqStatusDate"
            End Select

            ' The three checked combinations are tested separately. With neither picker checked,
            ' no date condition is added and every date in scope is listed. With only From
            ' checked, the result is just field >= From.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                'Item_Date > = MyDateFrom
                pl_QueryBuilder.Add(wl_DateFilterField, ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
            End If

            ' With both pickers checked, two conditions on the same field bound the range on both
            ' sides.
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                'Item_Date > = MyDateFrom AND Item_Date <= MyDateTo.
                pl_QueryBuilder.Add(wl_DateFilterField, ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                pl_QueryBuilder.Add(wl_DateFilterField, ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
            End If

            ' With only To checked, the result is open-ended backwards: field <= To.
            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                'Item_Date <= MyDateTo.
                pl_QueryBuilder.Add(wl_DateFilterField, ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
            End If

            pl_selectQry = pl_QueryBuilder.GetQuery
            ' ORDER BY goes after GetQuery, so it follows all WHERE conditions. The highest
            ' enquiry IDs appear first.
            pl_selectQry = pl_selectQry & "  ORDER BY Enquiry.enqID Desc"
            ' The grid is filled before wp_AddTableStyles runs, so the styles apply to the newly
            ' bound data.
            wp_FillSearchData(pl_selectQry)
            wp_AddTableStyles()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally restores the arrow cursor on every exit, including the Exit Sub taken after
            ' a rejected name.
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the heading label from the combo and pickers. Dates use the dd-MMM-yy pattern:
    ''' two-digit day, abbreviated month, two-digit year.
    ''' </summary>
    Private Sub wp_Set_DateFilter_Title()

        Me.Cursor = Cursors.WaitCursor
        Dim wl_ReportName As String
        Try
            wl_ReportName = ""
            lblEnqTotal.ForeColor = Color.Black

            ' Value 0 gives "Lead" and 1 gives "Closed". Any other value leaves the prefix empty,
            ' so the text starts with " date".
            Select Case cboDateFilter.SelectedValue
                Case 0
                    wl_ReportName = "Lead"
                Case 1
                    wl_ReportName = "Closed"
            End Select

            ' Example: with Lead Date selected and both pickers checked, the text reads "Lead date
            ' for the period <from> to <to>".
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                lblEnqTotal.Text = wl_ReportName & " date for the period " & Format(Me.dtpFromDate.Value, "dd-MMM-yy") & " to " & Format(Me.dtpToDate.Value, "dd-MMM-yy")
            ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                lblEnqTotal.Text = wl_ReportName & " date form " & Format(Me.dtpFromDate.Value, "dd-MMM-yy")
            ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                lblEnqTotal.Text = wl_ReportName & " date till " & Format(Me.dtpToDate.Value, "dd-MMM-yy")
            Else
                ' With neither picker checked, the text is "All Leads" whichever date type is
                ' selected, matching the query that added no date condition.
                lblEnqTotal.Text = "All Leads"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds a two-row in-memory table as the combo's source. IDs 0 and 1 are the values that
    ''' wp_ShowDateFilter and wp_Set_DateFilter_Title switch on.
    ''' </summary>
    Private Sub wp_FillDateFilter_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim wl_DtaTbl_SearchByCombo As New DataTable
        Dim wl_dtRow_SearchByCombo As DataRow
        Try
            ' These columns are added without a type, so they default to String. ID then holds "0"
            ' and "1", and SelectedValue returns those strings. VB's loose comparisons in the
            ' Select Case and "= 0" tests convert them for the numeric checks.
            wl_DtaTbl_SearchByCombo.Columns.Add().ColumnName = "ID"
            wl_DtaTbl_SearchByCombo.Columns.Add().ColumnName = "SearchByCombo"

            wl_dtRow_SearchByCombo = wl_DtaTbl_SearchByCombo.NewRow
            wl_dtRow_SearchByCombo.Item("ID") = 0
            wl_dtRow_SearchByCombo.Item("SearchByCombo") = "Lead Date"
            wl_DtaTbl_SearchByCombo.Rows.Add(wl_dtRow_SearchByCombo)
            wl_dtRow_SearchByCombo = Nothing

            wl_dtRow_SearchByCombo = wl_DtaTbl_SearchByCombo.NewRow
            wl_dtRow_SearchByCombo.Item("ID") = 1
            wl_dtRow_SearchByCombo.Item("SearchByCombo") = "Closed Date"
            wl_DtaTbl_SearchByCombo.Rows.Add(wl_dtRow_SearchByCombo)
            wl_dtRow_SearchByCombo = Nothing
            ' DataSource is set before ValueMember and DisplayMember. Display shows "Lead Date" or
            ' "Closed Date", and the value is the ID.
            Me.cboDateFilter.DataSource = wl_DtaTbl_SearchByCombo
            Me.cboDateFilter.ValueMember = "ID"
            Me.cboDateFilter.DisplayMember = "SearchByCombo"
            ' Clears the selection that binding makes by default, so no date type is chosen until
            ' the user picks one.
            cboDateFilter.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the pickers to the current month and checks both. Unlike the presets, it neither clears
    ''' the name nor searches nor updates the heading.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor
        Dim wl_Month_start As Date
        Dim wl_Month_end As Date
        Try

            clsApp.DatePeriod.Current.Month(wl_Month_start, wl_Month_end)

            ' Values are set before the pickers are checked, the reverse of the preset handlers.
            ' Both orders end in the same state.
            Me.dtpFromDate.Value = wl_Month_start
            Me.dtpToDate.Value = wl_Month_end

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Searches only when wf_IsValid_DateFilter returns True. Unlike the presets, it keeps the name
    ''' box text, so the enqName condition and its special-character check apply.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid_DateFilter() Then
                wp_ShowCustomDateFilter()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region



End Class
