' Builds the SQL text for two grouped count reports, one counting enquiry products per brand and
' one counting quotations per quotation type, and sets the report date range from quick menu
' items. Both query builders scope rows the same way: in edition 5, CallingFrm picks a WHERE
' clause from wl_Title_empID and wl_Title_TeamID; in other editions, only a positive employee id
' filters. ClsConditionBuilder then adds a date condition according to which of dtpFromDate and
' dtpToDate are checked, and GROUP BY is appended after GetQuery.
' wp_set_Adhoc_First_TeamOrEmployee fills the wl_Title and ws_Title fields that those builders
' read. The quick date handlers only change the pickers' Checked and Value; they do not build or
' run a query.
#Region "Imports"

Imports System.Data.SqlClient
Imports GalbetiaKey.clsApp
Imports GalbetiaKey

#End Region

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster
    ''' <summary>
    ''' Returns SQL that counts EnquiryProduct rows per brand name. Count(EnquiryProduct.bndID)
    ''' skips null brand ids, and the LEFT JOIN to Brand keeps unbranded products under a NULL Brand
    ''' group. The [%] column is the constant 0.01 on every row, so the query itself computes no
    ''' percentage. If an exception occurs, a message box is shown and the function ends without a
    ''' Return, so the caller gets Nothing.
    ''' </summary>
    Private Function wf_Query_1006() As String
        Cursor = Cursors.WaitCursor
        Dim objclscondbuilder As New ClsConditionBuilder
        Dim ls_query As String
        Try
            ls_query = "SELECT Brand.bndName AS [Brand]," & _
                        "Count(EnquiryProduct.bndID) AS [Count]," & _
                        "0.01 AS [%]" & _
                        " FROM (EnquiryProduct " & _
                        "  LEFT JOIN Brand" & _
                        " ON  Brand.bndID = EnquiryProduct.bndID)  LEFT JOIN Enquiry" & _
                        " ON Enquiry.enqID = EnquiryProduct.enqID "
            ' Any WHERE added here compares Enquiry columns, so product rows with no matching
            ' Enquiry (NULL after the LEFT JOIN) fail the comparison and are not counted.
            If lg_Edition = 5 Then
                ' A CallingFrm value that matches none of the cases adds no WHERE, so every
                ' enquiry product is counted.
                Select Case CallingFrm
                    ' "My" and "Coordinator" build the same text: filter by employee, and also by
                    ' team unless TeamID is -1. For example, empID 12 with TeamID -1 gives " WHERE
                    ' Enquiry.empID =12 ".
                    Case "My"
                        ls_query &= " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_query &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_query &= " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_query &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    ' An employee id of 0 means the whole team. Any other value narrows the team
                    ' to that one employee.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_query &= " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        ' The employee-only filter applies only when TeamID is 0, and the
                        ' team-only filter only when empID is 0. Every other pairing, including
                        ' both being 0, falls to the Else branch and filters on both, for example
                        ' " WHERE Enquiry.tID =0 AND Enquiry.empID=0".
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_query &= " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_query &= " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        ' Only the pair -1/-1 leaves the query unfiltered. TeamID -1 with empID 5
                        ' reaches the Else branch and produces "tID =-1 AND empID=5".
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ls_query &= ""
                        ElseIf wl_Title_empID = 0 Then
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_query &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_query &= " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                ' Outside edition 5, CallingFrm is ignored. An employee id of 0 or below adds no
                ' WHERE at all.
                If wl_Title_empID > 0 Then
                    ls_query &= " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            ' The scoping text, including any WHERE, becomes the base that the builder extends
            ' with the date conditions below.
            objclscondbuilder.BaseQuery = ls_query

            ' Date conditions are added only when both pickers are enabled. If either is disabled,
            ' or neither is checked, no date condition is added.
            If (dtpFromDate.Enabled = True) And (dtpToDate.Enabled = True) Then
                If (dtpFromDate.Checked = True) And (dtpToDate.Checked = False) Then
                    objclscondbuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If
                If (dtpFromDate.Checked = True) And (dtpToDate.Checked = True) Then
                    ' BETWEEN and the From-only branch strip the time with .Date. The To-only
                    ' branch passes Value with its time of day.
                    objclscondbuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.BETWEEN, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If
                If (dtpFromDate.Checked = False) And (dtpToDate.Checked = True) Then
                    objclscondbuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ' GROUP BY is appended only after GetQuery, so that any date condition sits before it
            ' in the SQL.
            ls_query = objclscondbuilder.GetQuery
            ls_query &= " GROUP BY Brand.bndName"
            Cursor = Cursors.Arrow
            Return ls_query
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Returns SQL that counts QuotationHeader rows per quotation type name taken from usrChild.
    ''' The LEFT JOIN keeps quotations whose qhType_usrcID has no usrChild row, and these are
    ''' grouped under a NULL type. Scoping, date handling and the Nothing result on an exception
    ''' follow wf_Query_1006, with qh columns in place of Enquiry.
    ''' </summary>
    Private Function wf_Query_1401() As String
        Cursor = Cursors.WaitCursor
        Dim objclscondbuilder As New ClsConditionBuilder
        Dim ls_query As String
        Try
            ls_query = "SELECT usrChild.usrcName AS [Quotation Type]," & _
                    "Count(qh.qhID) AS [Count], 0.01 AS [%]" & _
                    " FROM QuotationHeader qh " & _
                    " LEFT JOIN usrChild ON qh.qhType_usrcID = usrChild.usrcID "
            ' Same edition and CallingFrm rules as wf_Query_1006, applied to qh.empID and qh.tID.
            ' Because qh is the FROM table, these filters do not drop rows through a join.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ls_query &= " WHERE qh.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_query &= " AND qh.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_query &= " WHERE qh.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_query &= " AND qh.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID
                            ls_query &= " AND qh.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_query &= " WHERE qh.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID
                        Else
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID
                            ls_query &= " AND qh.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ls_query &= ""
                        ElseIf wl_Title_empID = 0 Then
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_query &= " WHERE qh.tID =" & wl_Title_TeamID
                            ls_query &= " AND qh.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    ls_query &= " WHERE qh.empID= " & wl_Title_empID & " "
                End If
            End If
            objclscondbuilder.BaseQuery = ls_query
            ' The date filter names qhDate without the qh alias, unlike the qh-qualified scoping
            ' columns above.
            If (dtpFromDate.Enabled = True) And (dtpToDate.Enabled = True) Then
                If (dtpFromDate.Checked = True) And (dtpToDate.Checked = False) Then
                    objclscondbuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If
                If (dtpFromDate.Checked = True) And (dtpToDate.Checked = True) Then
                    objclscondbuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.BETWEEN, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If
                If (dtpFromDate.Checked = False) And (dtpToDate.Checked = True) Then
                    objclscondbuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ls_query = objclscondbuilder.GetQuery
            ' Grouping is by type name, so two usrChild rows that share a name are counted as one
            ' group.
            ls_query &= " GROUP BY  usrChild.usrcName"
            Cursor = Cursors.Arrow
            Return ls_query
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Chooses the starting subject for an ad hoc view from the people and teams reporting to
    ''' ObjectForm.gl_EmpID, preferring a team. If any AdhocTeam row exists, the employee lookup is
    ''' never tried, even when that team lookup then finds no active team; in that case the title
    ''' fields keep their earlier values.
    ''' </summary>
    Private Sub wp_set_Adhoc_First_TeamOrEmployee()
        Try
            Dim ld_Members As New DataTable
            Dim ld_Team As New DataTable
            Dim ls_Query As String
            Dim ll_TeamCount As Long
            Dim ll_EmployeeCount As Long

            ' Both counts are filtered only by the reporting-to employee id; active status is
            ' checked later, in the row queries.
            ls_Query = "SELECT COUNT(*) from AdhocTeam WHERE attReportingTo_EmpID = " & ObjectForm.gl_EmpID
            ll_TeamCount = clsDataStore.Access.GetSingleValue(ls_Query)
            ls_Query = Nothing
            ls_Query = "SELECT COUNT(*) from AdhocEmployee WHERE ateReportingTo_EmpID = " & ObjectForm.gl_EmpID
            ll_EmployeeCount = clsDataStore.Access.GetSingleValue(ls_Query)
            ls_Query = Nothing
            ' The WHERE on att.attReportingTo_EmpID keeps only teams that have a matching
            ' AdhocTeam row. TOP 1 with ORDER BY tName picks the alphabetically first active team.
            If ll_TeamCount > 0 Then
                ls_Query = "SELECT top 1 t.tID,t.tName from Team t LEFT JOIN AdhocTeam att ON att.tID=t.tID" & _
                           " WHERE att.attReportingTo_EmpID=" & ObjectForm.gl_EmpID & _
                           " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                           " ORDER BY t.tName "
                ld_Members = clsDataStore.Access.FillStatement(ls_Query)
                If ld_Members.Rows.Count > 0 Then
                    wl_Title_TeamID = ld_Members.Rows(0).Item("tID")
                    ws_Title_TeamName = ld_Members.Rows(0).Item("tName")
                    ' Setting empID to 0 alongside a non-zero TeamID sends the "Adhoc" case of the
                    ' query builders down its team-only branch.
                    wl_Title_empID = 0
                    ws_Title_empName = ""
                End If
            Else
                ' Reached whenever the team count is 0. This picks the alphabetically first active
                ' employee reporting to the current employee.
                ls_Query = "SELECT Top 1 emp.empID, emp.empName from Employee emp" & _
                           " LEFT JOIN AdhocEmployee ade ON ade.empID = emp.empID " & _
                           " WHERE ade.ateReportingTo_EmpID= " & ObjectForm.gl_EmpID & _
                           " And emp.empIsActive = " & ClsValueParser.BooleanValue(True) & _
                           " order by emp.empName "
                ' ld_Team receives the employee row here, while ld_Members held the team row
                ' above.
                ld_Team = clsDataStore.Access.FillStatement(ls_Query)
                If ld_Team.Rows.Count > 0 Then
                    wl_Title_empID = ld_Team.Rows(0).Item("empID")
                    ws_Title_empName = ld_Team.Rows(0).Item("empName")
                    ' TeamID 0 with a non-zero empID sends the "Adhoc" case of the query builders
                    ' down its employee-only branch.
                    wl_Title_TeamID = 0
                    ws_Title_TeamName = ""
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#Region "Quick Date Changer"
    ''' <summary>
    ''' Every quick date handler follows the same steps: a DatePeriod helper fills two Date
    ''' variables, both pickers are checked, and the two values are assigned. With both pickers
    ''' checked, the query builders take the BETWEEN branch and use .Date on both ends, as long as
    ''' the pickers are enabled.
    ''' </summary>
    Private Sub tsmiQPreviousWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousWeek.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim PrevFrom As Date
            Dim PrevTo As Date
            ' The helper returns the range through its two arguments. If it throws, neither picker
            ' has been touched yet.
            clsApp.DatePeriod.Previous.Week(PrevFrom, PrevTo)
            ' Checked is set before Value. If a Value assignment then throws, both pickers stay
            ' checked with their earlier dates, and the message box reports the error.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = PrevFrom
            dtpToDate.Value = PrevTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQPreviousMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousMonth.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim PrevFrom As Date
            Dim PrevTo As Date
            ' Same pattern as the previous-week handler, with the range taken from Previous.Month.
            clsApp.DatePeriod.Previous.Month(PrevFrom, PrevTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = PrevFrom
            dtpToDate.Value = PrevTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQPreviousYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousYear.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim PrevFrom As Date
            Dim PrevTo As Date
            ' Previous.Year supplies the range. The From value is assigned before the To value,
            ' and nothing here checks that From is not after To.
            clsApp.DatePeriod.Previous.Year(PrevFrom, PrevTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = PrevFrom
            dtpToDate.Value = PrevTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentToday.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim CurrFrom As Date
            Dim CurrTo As Date
            ' Current.Today supplies both ends. Because the BETWEEN branch strips the time from
            ' each, a range whose ends fall on the same day becomes a single-date condition.
            clsApp.DatePeriod.Current.Today(CurrFrom, CurrTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = CurrFrom
            dtpToDate.Value = CurrTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentWeek.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim CurrFrom As Date
            Dim CurrTo As Date
            ' Current.Week supplies the range. The assignment steps match the other quick date
            ' handlers.
            clsApp.DatePeriod.Current.Week(CurrFrom, CurrTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = CurrFrom
            dtpToDate.Value = CurrTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentMonth.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim CurrFrom As Date
            Dim CurrTo As Date
            ' Current.Month supplies the range.
            clsApp.DatePeriod.Current.Month(CurrFrom, CurrTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = CurrFrom
            dtpToDate.Value = CurrTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentYear.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim CurrFrom As Date
            Dim CurrTo As Date
            ' Current.Year supplies the range.
            clsApp.DatePeriod.Current.Year(CurrFrom, CurrTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = CurrFrom
            dtpToDate.Value = CurrTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextWeek.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            ' Next.Week can produce a range in the future. The pickers accept it as given.
            clsApp.DatePeriod.Next.Week(NextFrom, NextTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextMonth.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            ' Next.Month supplies the range.
            clsApp.DatePeriod.Next.Month(NextFrom, NextTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextYear.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            ' Next.Year supplies the range.
            clsApp.DatePeriod.Next.Year(NextFrom, NextTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQFinancialYearPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearPrevious.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            ' FinancialYear is used through an instance rather than the shared Previous, Current
            ' and Next helpers. The reference is dropped right after the call, before the pickers
            ' are updated.
            Dim objFinancialYear As New clsApp.DatePeriod.FinancialYear
            objFinancialYear.Previous(NextFrom, NextTo)
            objFinancialYear = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQFinancialYearCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearCurrent.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            Dim objFinancialYear As New clsApp.DatePeriod.FinancialYear

            ' Current on the FinancialYear instance fills the range. The rest follows the
            ' previous-financial-year handler.
            objFinancialYear.Current(NextFrom, NextTo)
            objFinancialYear = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiQFinancialYearNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearNext.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim NextFrom As Date
            Dim NextTo As Date
            Dim objFinancialYear As New clsApp.DatePeriod.FinancialYear

            ' Next on the FinancialYear instance fills the range.
            objFinancialYear.Next(NextFrom, NextTo)
            objFinancialYear = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = NextFrom
            dtpToDate.Value = NextTo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Unchecks both pickers without changing their values. This makes the query builders add no
    ''' date condition, and re-checking the pickers brings back the dates they held before.
    ''' </summary>
    Private Sub tsmiQAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQAll.Click
        Cursor = Cursors.WaitCursor
        Try
            dtpFromDate.Checked = False
            dtpToDate.Checked = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region
End Class
