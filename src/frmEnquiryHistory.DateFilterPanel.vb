' Partial form code behind the enquiry history date filter: menu items and the filter panel turn a
' chosen period into a From/To date pair, and wp_ShowDateFilter turns that pair, the combo choice,
' the name box and the caller context into a SQL query that refills the grid. Each period handler
' writes the dates into dtpFromDate and dtpToDate, clears the name text, then calls
' wp_ShowCustomDateFilter, which reloads the grid and then rewrites the lblLeadTotal caption. The
' pickers' Checked flags and the cboDateFilter value are the shared state that both the query
' builder and the caption read, so they must be set before either runs. Each handler shows a wait
' cursor and reports any exception in a message box instead of letting it escape.
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

#Region "FORM LEVEL EVENT"

#Region "Set Date To Current."

    ''' <summary>
    ''' Loads the current week into both pickers and refreshes at once. FromDate and ToDate are read
    ''' after the clsApp.DatePeriod call, so the period comes back through these two arguments.
    ''' </summary>
    Private Sub tsmiCurWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            ' If this call throws, the pickers keep their old values and the grid is not reloaded;
            ' the Catch only shows the message.
            clsApp.DatePeriod.Current.Week(FromDate, ToDate)

            ' Both boxes are ticked because wp_ShowDateFilter and wp_Set_DateFilter_Title add a
            ' bound or caption text only for a checked picker; an unchecked one would leave that
            ' side of the range open.
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate

            ' Clearing the name means the query gets no enqName condition, so a period pick alone
            ' decides which rows show.
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#Region "tsmiCurMonth_Click"
    ''' <summary>
    ''' Works like tsmiCurWeek_Click but takes the current month from
    ''' clsApp.DatePeriod.Current.Month.
    ''' </summary>
    Private Sub tsmiCurMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Current.Month(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "tsmiCurYear_Click"
    ''' <summary>
    ''' Works like tsmiCurWeek_Click but takes the current year.
    ''' </summary>
    Private Sub tsmiCurYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Current.Year(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Works like tsmiCurWeek_Click but takes the next week from clsApp.DatePeriod.Next.
    ''' </summary>
    Private Sub tsmiNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Next.Week(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "tsmiNextMonth_Click"
    ''' <summary>
    ''' Works like tsmiCurWeek_Click but takes the next month.
    ''' </summary>
    Private Sub tsmiNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Next.Month(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Works like tsmiCurWeek_Click but takes the next year.
    ''' </summary>
    Private Sub tsmiNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Next.Year(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True

            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Takes the previous financial year from a FinancialYear instance rather than the shared
    ''' Current/Next members, then applies and refreshes like the other period items.
    ''' </summary>
    Private Sub tsmiFinanPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            ' A new FinancialYear is made on each click and dropped right after it fills the two
            ' dates; no state from it is kept on the form.
            Dim fy As New clsApp.DatePeriod.FinancialYear
            fy.Previous(FromDate, ToDate)
            fy = Nothing

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as tsmiFinanPrevious_Click, using the current financial year.
    ''' </summary>
    Private Sub tsmiFinanCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            Dim fy As New clsApp.DatePeriod.FinancialYear
            fy.Current(FromDate, ToDate)
            fy = Nothing

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as tsmiFinanPrevious_Click, using the next financial year.
    ''' </summary>
    Private Sub tsmiFinanNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try

            Dim fy As New clsApp.DatePeriod.FinancialYear
            fy.Next(FromDate, ToDate)
            fy = Nothing

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Date Filter"

    ''' <summary>
    ''' The Filter button on the panel refreshes only after the combo check passes; the pickers and
    ''' name box are used as the user left them.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When the check fails, wf_IsValid_DateFilter has already set the error icon and
            ' focus, so nothing is reloaded.
            If wf_IsValid_DateFilter() Then
                wp_ShowCustomDateFilter()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns True only when the date-type combo has a choice. If an exception is caught, the
    ''' function ends with no Return, so the caller gets False and skips the refresh.
    ''' </summary>
    Private Function wf_IsValid_DateFilter() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            ' And evaluates both sides; the combo counts as empty only when no item is selected
            ' and no text is selected in its edit box.
            If Me.cboDateFilter.SelectedIndex = -1 And Me.cboDateFilter.SelectedText = "" Then
                Me.ErrEnquiry.SetError(Me.cboDateFilter, "Please select date.")
                Me.cboDateFilter.Focus()
                Return False
            End If
            ' Passing an empty message removes an error icon left by an earlier failed check.
            Me.ErrEnquiry.SetError(Me.cboDateFilter, "")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Reloads the grid before building the caption, so when the query step stops early the caption
    ''' still shows the picker state.
    ''' </summary>
    Private Sub wp_ShowCustomDateFilter()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wp_ShowDateFilter catches its own errors and resets the cursor in its Finally, so
            ' the cursor is already an arrow when the title step runs.
            wp_ShowDateFilter()
            wp_Set_DateFilter_Title()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the grid query in three layers on a ClsConditionBuilder: a base SELECT picked by
    ''' edition, caller-scope conditions from CallingFrm and the wl_Title IDs, then the name and
    ''' date conditions; GetQuery joins them before ORDER BY is added.
    ''' </summary>
    Private Sub wp_ShowDateFilter()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objCondition As ClsConditionBuilder
            Dim strField As String
            Dim strSql As String

            objCondition = New ClsConditionBuilder

            ' Edition 5 joins Team to read Team.tName; the other branch selects an empty string AS
            ' Team, so both queries return the same set of columns in the same order.
            If modLogin.lg_Edition = 5 Then
                strSql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, CusID,enqName,enqContactPerson,enqAmount,Team.tName, Employee.empName, enqAddress, enqmoblie, enqemail  FROM (Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN Team ON Team.tID=Enquiry.tID"
            Else
                ' Only Employee is joined here, and the LEFT JOIN keeps enquiries that have no
                ' matching employee.
                strSql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,  CusID,enqName,enqContactPerson,enqAmount, '' AS Team, Employee.empName,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID "
            End If
            objCondition.BaseQuery = strSql

            ' In edition 5 the scope depends on CallingFrm; a value not listed adds no scope
            ' condition, so every enquiry that passes the later filters is shown.
            If modLogin.lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        ' For My and Coordinator a TeamID of -1 skips the team condition, leaving
                        ' only the employee one.
                        If Not wl_Title_TeamID = -1 Then
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                        End If
                    Case "Coordinator"
                        objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        If Not wl_Title_TeamID = -1 Then
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                        End If
                    ' Team scope always filters on team; an empID of 0 means the whole team, any
                    ' other value also narrows to that employee.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                        Else
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                            objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        End If
                    Case "Adhoc"
                        ' Not binds tighter than And here, so this reads as empID not 0 and TeamID
                        ' 0. For example empID 7 with TeamID 0 adds only empid = 7, while TeamID 3
                        ' with empID 0 adds only tid = 3.
                        If Not wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                            objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        ElseIf Not wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                        Else
                            ' Reached when both IDs are set or both are 0; both conditions are
                            ' then added, so two zeros give tid = 0 and empid = 0.
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                            objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        End If
                    Case "Organization"
                        ' With both IDs at -1 the whole organisation is shown: the assignment
                        ' leaves strSql as it was and no condition is added.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            strSql = strSql
                        ElseIf wl_Title_empID = 0 Then
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                        Else
                            objCondition.Add("Enquiry.tid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                            objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                        End If
                End Select
            Else
                ' Outside edition 5 only My and Organization add a scope, and it is by employee
                ' only; any other caller adds none.
                If CallingFrm = "My" Then
                    objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                ElseIf CallingFrm = "Organization" Then
                    ' Organization adds the employee condition only for a positive empID, so 0 or
                    ' -1 shows all employees.
                    If wl_Title_empID > 0 Then
                        objCondition.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                    End If
                End If
            End If

            ' An empty name box adds no name condition and also clears an old error icon on it.
            If Me.txtDateFilterName.Text <> "" Then
                If BasCommon.HasSpecialChr(Me.txtDateFilterName.Text) Then
                    Me.ErrEnquiry.SetError(Me.txtDateFilterName, "Search Criteria does not allow following characters:" & vbCrLf & "',*,[,]")
                    ' Exit Try skips the rest of the query and the grid reload, so the grid keeps
                    ' its previous rows while the error icon is shown; Finally still resets the
                    ' cursor.
                    Exit Try
                End If
                Me.ErrEnquiry.SetError(Me.txtDateFilterName, "")
                ' Single quotes are doubled so the text stays inside a SQL string literal;
                ' Contains matches the text anywhere in enqName.
                objCondition.Add("Enquiry.enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtDateFilterName.Text.Replace("'", "''"), Nothing, True)
            Else
                Me.ErrEnquiry.SetError(Me.txtDateFilterName, "")
            End If

            ' The combo value picks the column the range applies to: 0 is enqDate (lead date) and
            ' 1 is enqStatusDate (closed date), matching the IDs in wp_FillDateFilter_Combo.
            strField = ""
            Select Case Me.cboDateFilter.SelectedValue
                Case 0
                    strField = "enqDate"
                Case 1
                    strField = "enqStatusDate"
            End Select

            ' The three checks cover from-only, both and to-only; both bounds are inclusive, and
            ' when neither picker is checked no date condition is added, so all dates pass.
            If Me.dtpFromDate.Checked And Not Me.dtpToDate.Checked Then
                objCondition.Add(strField, ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate.Value, Nothing, True)
            End If
            If Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                objCondition.Add(strField, ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate.Value, Nothing, True)
                objCondition.Add(strField, ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpToDate.Value, Nothing, True)
            End If
            If Not Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                objCondition.Add(strField, ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpToDate.Value, Nothing, True)
            End If

            ' The sort is appended after GetQuery so it follows the WHERE text; descending enqID
            ' lists the highest IDs first.
            strSql = objCondition.GetQuery()
            strSql += "  ORDER BY Enquiry.enqID Desc"
            wp_FillSearchData(strSql)
            wp_AddTableStyles()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the lblLeadTotal caption from the same combo value and Checked flags used by the
    ''' query, so caption and grid agree. For example, lead date with both boxes checked gives "Lead
    ''' date for the period" followed by the two dates in dd-MMM-yy form.
    ''' </summary>
    Private Sub wp_Set_DateFilter_Title()
        Me.Cursor = Cursors.WaitCursor
        Dim strDateType As String
        Try
            strDateType = ""
            ' With no combo choice strDateType stays empty, so the caption begins with " date".
            Select Case Me.cboDateFilter.SelectedValue
                Case 0
                    strDateType = "Lead"
                Case 1
                    strDateType = "Closed"
            End Select

            If Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                Me.lblLeadTotal.Text = strDateType & " date for the period " & Format(Me.dtpFromDate.Value, "dd-MMM-yy") & " to " & Format(Me.dtpToDate.Value, "dd-MMM-yy")
            ElseIf Me.dtpFromDate.Checked And Not Me.dtpToDate.Checked Then
                Me.lblLeadTotal.Text = strDateType & " date form " & Format(Me.dtpFromDate.Value, "dd-MMM-yy")
            ElseIf Not Me.dtpFromDate.Checked And Me.dtpToDate.Checked Then
                Me.lblLeadTotal.Text = strDateType & " date till " & Format(Me.dtpToDate.Value, "dd-MMM-yy")
            Else
                ' Neither picker checked means no date bound was added, which the caption reports
                ' as all leads.
                Me.lblLeadTotal.Text = "All Leads"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills cboDateFilter from an in-memory table whose ID values are the 0 and 1 that
    ''' wp_ShowDateFilter and wp_Set_DateFilter_Title branch on.
    ''' </summary>
    Private Sub wp_FillDateFilter_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim dt As New DataTable
        Try
            ' Columns.Add() with no type creates String columns, so the IDs are stored as text.
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"

            dr = dt.NewRow()
            dr("ID") = 0
            dr("SearchByCombo") = "Lead Date"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow()
            dr("ID") = 1
            dr("SearchByCombo") = "Closed Date"
            dt.Rows.Add(dr)
            dr = Nothing

            Me.cboDateFilter.DataSource = dt
            Me.cboDateFilter.ValueMember = "ID"
            Me.cboDateFilter.DisplayMember = "SearchByCombo"
            ' Starts with no choice, so wf_IsValid_DateFilter fails until the user picks a date
            ' type.
            Me.cboDateFilter.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Puts the current month into both pickers and ticks them without reloading the grid or
    ''' clearing the name; the Value writes come before the Checked flags here.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Current.Month(FromDate, ToDate)

            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Toggles the custom date panel: the first click shows and places it, the next hides it.
    ''' </summary>
    Private Sub tsmiCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCustom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.uegbDateFilter.BringToFront()
            ' BringToFront is called before this check, so the panel is raised even on the click
            ' that hides it.
            If Me.uegbDateFilter.Visible = False Then
                Me.uegbDateFilter.Visible = True
                Me.uegbDateFilter.Expanded = True
                ' The panel is placed from the tool strip's right edge minus 900 and 10 below its
                ' top, so its position follows the strip's layout.
                Me.uegbDateFilter.Location = New System.Drawing.Point(Me.TlStrip.Right - 900, Me.TlStrip.Top + 10)
                Me.cboDateFilter.Focus()
                ' The other search group box is hidden so only one filter panel shows at a time.
                Me.ultraSearchGrpBox.Visible = False
            Else
                Me.cboDateFilter.Focus()
                Me.uegbDateFilter.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the panel; picker values, the combo choice and grid rows stay as they are.
    ''' </summary>
    Private Sub btnCloseFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.uegbDateFilter.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Filter with period "

    ''' <summary>
    ''' Unlike the period items above, this one only fills and ticks the pickers from
    ''' clsApp.DatePeriod.Previous.Week; it neither clears the name nor reloads the grid, so the
    ''' Filter button must be pressed to apply it.
    ''' </summary>
    Private Sub tsmiQPreviousWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Previous.Week(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as tsmiQPreviousWeek_Click but with the previous month; nothing is reloaded.
    ''' </summary>
    Private Sub tsmiQPreviousMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Previous.Month(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as tsmiQPreviousWeek_Click but with the previous year; nothing is reloaded.
    ''' </summary>
    Private Sub tsmiQPreviousYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Previous.Year(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills both pickers with the range from clsApp.DatePeriod.Current.Today; as with the other
    ''' items in this region, the grid changes only after Filter is pressed.
    ''' </summary>
    Private Sub tsmiQCurrentToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim FromDate As Date
        Dim ToDate As Date
        Try
            clsApp.DatePeriod.Current.Today(FromDate, ToDate)

            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = FromDate
            Me.dtpToDate.Value = ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
