' Sets and changes which employee and team the follow-up list is scoped to, and reloads the open
' leads ordered by next follow-up date. The form fields wl_Title_empID, ws_Title_empName,
' wl_Title_TeamID, ws_Title_TeamName and wb_Title_Employee_ShowNoTeam are the shared state: the
' loading helpers and the title dialogs write them, and wp_FillByDateFilter reads them to add
' employee and team conditions to its SQL. CallingFrm picks the scope ("My", "Coordinator", "Team"
' or "Organization"). A team ID of -1 adds no team condition, while 0 is compared like any other
' ID. The Today, Yesterday, Tomorrow and Unattended menu items set the date pickers and then call
' wp_FillByDateFilter, which binds the result to grdEnquiry; each handler shows any exception in a
' message box instead of passing it on.
Imports QuotationTracker.clsApp.Enum_Data_Model
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seeds the title fields once for the scope in CallingFrm. My uses the signed-in employee with
    ''' all teams. Coordinator takes the coordinator's first employee and then that employee's team,
    ''' in that order because the team lookup reads wl_Title_empID. Team takes the first team.
    ''' Organization sets both IDs to -1 so the list gets no employee or team condition. Any other
    ''' value leaves the fields as they were.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    wl_Title_empID = gl_EmpID
                    ws_Title_empName = gs_EmployeeName
                    wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                    wl_Title_TeamID = -1
                    ws_Title_TeamName = " - ALL - "
                Case "Coordinator"
                    wp_set_Coordinator_FirstEmployee()
                    wp_Set_Team_by_EmployeeID()
                Case "Team"
                    wp_set_Team_FirstTeam()
                Case "Organization"
                    wl_Title_TeamID = -1
                    wl_Title_empID = -1
                Case Else
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the active teams the signed-in employee belongs to. In both outcomes the team ID
    ''' stays -1, so wp_FillByDateFilter adds no team condition; only the shown name differs, NO
    ''' TEAM when the count is 0 and ALL otherwise.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ldt_My_Team_Count As New DataTable
        Dim ls_SQL As String
        Dim ll_Count As Long

        Me.Cursor = Cursors.WaitCursor
        Try
            ls_SQL = " SELECT Count(t.tID)  " & _
                  "from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID  " & _
                 "WHERE temp.empID = " & gl_EmpID & _
                       " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            ll_Count = clsDataStore.Access.GetSingleValue(ls_SQL)

            If ll_Count = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the alphabetically first active employee who can be assigned leads and whose
    ''' coordinator is the signed-in user. If no row matches, Rows(0) throws, the catch shows the
    ''' message, and the title fields keep their earlier values.
    ''' </summary>
    Private Sub wp_set_Coordinator_FirstEmployee()
        Dim ldt_Coordinator_FirstEmployee As New DataTable
        Dim ls_SQL As String

        Me.Cursor = Cursors.WaitCursor
        Try
            ls_SQL = "SELECT Top 1 empID,empName,empShowNoTeam from Employee " & _
                         "WHERE empCoordinator_empID=" & gl_EmpID & _
                         " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
                         " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                        " order by empName "
            ldt_Coordinator_FirstEmployee = clsDataStore.Access.FillStatement(ls_SQL)
            wl_Title_empID = ldt_Coordinator_FirstEmployee.Rows(0)("empID")
            ws_Title_empName = ldt_Coordinator_FirstEmployee.Rows(0)("empName")
            wb_Title_Employee_ShowNoTeam = ldt_Coordinator_FirstEmployee.Rows(0)("empShowNoTeam")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up a team for the employee in wl_Title_empID, so it has to run after that field is
    ''' set. When the employee is in several teams, the first row returned is used; the query has no
    ''' ORDER BY, so which team comes first is not fixed here.
    ''' </summary>
    Private Sub wp_Set_Team_by_EmployeeID()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtTeamByEmpID As New DataTable
            Dim ls_SQL As String = "SELECT t.tID, t.tName " & _
                      "FROM  (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID) LEFT JOIN Employee AS emp ON Te.empID= emp.empID " & _
                      "WHERE te.empID = " & wl_Title_empID
            dtTeamByEmpID = clsDataStore.Access.FillStatement(ls_SQL)
            If dtTeamByEmpID.Rows.Count > 0 Then
                wl_Title_TeamID = dtTeamByEmpID.Rows(0)("tID")
                ws_Title_TeamName = dtTeamByEmpID.Rows(0)("tName")


            Else
                ' No team gives ID 0, not -1: in Coordinator scope wp_FillByDateFilter then adds
                ' "Enquiry.tID =0", so only leads with team 0 are listed, whereas -1 would add no
                ' team condition at all.
                wl_Title_TeamID = 0
                ws_Title_TeamName = "- NO TEAM -"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Picks the alphabetically first active team for the signed-in user and clears the employee
    ''' part of the title. If the query returns no rows, Rows(0) throws and the fields keep their
    ''' earlier values.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim ldt_Team_FirstTeam As New DataTable
        Dim ls_SQL As String

        Me.Cursor = Cursors.WaitCursor
        Try
            ls_SQL = "SELECT Top 1 tID,tName from Team " & _
                         "WHERE empID=" & gl_EmpID & _
                         " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                        " order by tName "
            ldt_Team_FirstTeam = clsDataStore.Access.FillStatement(ls_SQL)
            wl_Title_TeamID = ldt_Team_FirstTeam.Rows(0)("tID")
            ws_Title_TeamName = ldt_Team_FirstTeam.Rows(0)("tName")
            ' Assigning Nothing gives the field its default value; for a numeric field that is 0,
            ' which the Team branch of wp_FillByDateFilter reads as filtering by team only.
            wl_Title_empID = Nothing
            ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs only in edition 5 and opens the title dialog that matches CallingFrm, seeded with the
    ''' current title fields. Values are copied back, the icon refreshed and the list reloaded only
    ''' when the dialog reports pIsOkAction; otherwise the state is left as it was. Each dialog is
    ''' disposed once it closes.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        Dim lfrm_My_Title As New frmSetTitleMy
                        lfrm_My_Title.pTeamID = wl_Title_TeamID
                        lfrm_My_Title.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        lfrm_My_Title.ShowDialog()
                        ' The My dialog returns only a team and its name; the employee stays the
                        ' one set when the form loaded.
                        If lfrm_My_Title.pIsOkAction = True Then
                            wl_Title_TeamID = lfrm_My_Title.pTeamID
                            ws_Title_TeamName = lfrm_My_Title.pTeamName
                            wp_SetIcon()
                            wp_Fill_PendingFollowup()
                        End If

                        lfrm_My_Title.Dispose()
                        lfrm_My_Title = Nothing
                    Case "Team"
                        Dim lfrm_Team_Title As New frmSetTitleTeam

                        lfrm_Team_Title.pTeamID = wl_Title_TeamID
                        lfrm_Team_Title.pEmpID = wl_Title_empID
                        lfrm_Team_Title.ShowDialog()
                        If lfrm_Team_Title.pIsOkAction = True Then
                            wl_Title_TeamID = lfrm_Team_Title.pTeamID
                            ws_Title_TeamName = lfrm_Team_Title.pTeamName
                            wl_Title_empID = lfrm_Team_Title.pEmpID
                            ws_Title_empName = lfrm_Team_Title.pEmpName
                            wp_SetIcon()
                            wp_Fill_PendingFollowup()
                        End If

                        lfrm_Team_Title.Dispose()
                        lfrm_Team_Title = Nothing
                    Case "Coordinator"
                        Dim lfrm_Coordinator_Title As New frmSetTitleCoordinator

                        lfrm_Coordinator_Title.pEmpID = wl_Title_empID
                        lfrm_Coordinator_Title.pTeamID = wl_Title_TeamID
                        lfrm_Coordinator_Title.ShowDialog()
                        If lfrm_Coordinator_Title.pIsOkAction = True Then
                            wl_Title_empID = lfrm_Coordinator_Title.pEmpID
                            ws_Title_empName = lfrm_Coordinator_Title.pEmpName
                            ' The Coordinator and Organization dialogs also return the employee's
                            ' ShowNoTeam flag, which the My dialog takes as input.
                            wb_Title_Employee_ShowNoTeam = lfrm_Coordinator_Title.pEmpShowNoTeam
                            wl_Title_TeamID = lfrm_Coordinator_Title.pTeamID
                            ws_Title_TeamName = lfrm_Coordinator_Title.pTeamName
                            wp_SetIcon()
                            wp_Fill_PendingFollowup()
                        End If

                        lfrm_Coordinator_Title.Dispose()
                        lfrm_Coordinator_Title = Nothing
                    Case "Organization"
                        Dim lfrm_Organization_Title As New frmSetTitleOrganization

                        lfrm_Organization_Title.pTeamID = wl_Title_TeamID
                        lfrm_Organization_Title.pEmpID = wl_Title_empID
                        lfrm_Organization_Title.ShowDialog()
                        If lfrm_Organization_Title.pIsOkAction = True Then
                            wl_Title_empID = lfrm_Organization_Title.pEmpID
                            ws_Title_empName = lfrm_Organization_Title.pEmpName
                            wb_Title_Employee_ShowNoTeam = lfrm_Organization_Title.pEmpShowNoTeam
                            wl_Title_TeamID = lfrm_Organization_Title.pTeamID
                            ws_Title_TeamName = lfrm_Organization_Title.pTeamName
                            wp_SetIcon()
                            wp_Fill_PendingFollowup()
                        End If

                        lfrm_Organization_Title.Dispose()
                        lfrm_Organization_Title = Nothing

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Hover and leave switch the close button's text colour between Firebrick and Black.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the search panel; nothing else about the search is changed here.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The context-menu items forward to wp_AddFollowupDetail and wp_View, wrapped in the same
    ''' cursor and error handling as the other handlers.
    ''' </summary>
    Private Sub tsmiAddFollowup_Click(sender As Object, e As EventArgs) Handles tsmiAddFollowup.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_AddFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiMoreDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMoreDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_View()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A right-click opens the follow-up context menu at the click point; e.X and e.Y are relative
    ''' to the grid, so the grid is the control that Show positions the menu against. Other mouse
    ''' buttons do nothing here.
    ''' </summary>
    Private Sub grdEnquiry_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEnquiry.MouseDown
        Dim li_ShowPos As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                li_ShowPos.X = e.X
                li_ShowPos.Y = e.Y
                cmsShowFupDetails.Show(grdEnquiry, li_ShowPos)
                li_ShowPos = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' DatePeriod fills both variables, then the end is replaced by the start so the range is a
    ''' single day, as with Yesterday and Tomorrow. Both pickers are checked before the fill because
    ''' wp_FillByDateFilter chooses the bounds from their Checked state, not from its arguments.
    ''' </summary>
    Private Sub tsmiToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date = Nothing
        Dim ldt_todate As Date = Nothing

        Try
            clsApp.DatePeriod.Current.Today(ldt_fromdate, ldt_todate)

            ldt_todate = ldt_fromdate
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate

            wp_FillByDateFilter(ldt_fromdate, ldt_todate)
            lblFiltered.Text = "Followup Date " & FormatDateTime(ldt_fromdate, DateFormat.ShortDate)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds one SELECT over open enquiries (status 0) that have an assigned employee (empID above
    ''' 0), adds a date clause and a scope clause, and binds the result, ordered by due date and
    ''' then lead date, to dt_followup and grdEnquiry. fromdate and todate are Object so that
    ''' callers can pass Nothing.
    ''' </summary>
    Private Sub wp_FillByDateFilter(ByVal fromdate As Object, ByVal todate As Object, Optional ByVal isUnattended As Boolean = False)
        Dim ls_SQL As String = Nothing
        Dim ls_temp As String
        Dim lcls_conditn As ClsConditionBuilder
        Me.Cursor = Cursors.WaitCursor
        Try
            lcls_conditn = New ClsConditionBuilder
            ' Edition 5 joins Team to get its name; other editions skip that join and return an
            ' empty string as Team in the same column position.
            If lg_Edition = 5 Then
                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                        ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & " as [Followup Details], " & _
                       "Enquiry.enqName as [Name],Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone,  Enquiry.enqEmail,Enquiry.enqAmount,Enquiry.enqID as [Lead No], " & _
                        "Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                       ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " & _
                       "Team.tName, " & _
                       "Employee.empName AS [Assigned To], " & _
                       "Enquiry.enqType_usrcID,Enquiry.enqClosureDate " & _
                       "FROM (Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                       "WHERE "


            Else ' For other editions
                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                        ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & " as [Followup Details], " & _
                       "Enquiry.enqName as [Name],Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone,  Enquiry.enqEmail,Enquiry.enqAmount,Enquiry.enqID as [Lead No], " & _
                        "Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                       ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " & _
                       "'' AS Team, " & _
                       "Employee.empName AS [Assigned To], " & _
                       "Enquiry.enqType_usrcID,Enquiry.enqClosureDate " & _
                       "FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                       " WHERE "


            End If

            ' Exactly one date case applies. Unattended selects leads with no next follow-up date
            ' and ignores the dates; two Nothing dates give the always-true 1=1 so the AND that
            ' follows still forms valid SQL; otherwise the bounds come from the pickers.
            If isUnattended = True Then
                ls_SQL = ls_SQL & " Enquiry.enqNextFupDate Is Null "
            ElseIf IsNothing(fromdate) And IsNothing(todate) Then
                ls_SQL = ls_SQL & " 1=1 "
            Else
                ' BaseQuery is set empty and the text from GetQuery is appended straight after the
                ' WHERE already in ls_SQL. With both pickers checked, from D1 and to D2, two
                ' conditions give D1 <= enqNextFupDate <= D2; with only the from picker checked,
                ' just the >= condition is added.
                lcls_conditn.BaseQuery = ""
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lcls_conditn.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, fromdate, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    lcls_conditn.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, fromdate, Nothing, True)
                    lcls_conditn.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, todate, Nothing, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lcls_conditn.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, todate, Nothing, True)
                End If
                ls_temp = lcls_conditn.GetQuery
                ls_SQL = ls_SQL & ls_temp


            End If

            ' These conditions follow whichever date clause was built, each joined with AND.
            ls_SQL = ls_SQL & " AND Enquiry.enqStatus_syscID=0 "
            If lg_Edition = 5 Then
                ' Scope conditions for edition 5. In My and Coordinator scope the employee is
                ' always filtered and a team of -1 skips the team condition: employee 7 with team
                ' -1 adds only "Enquiry.empID =7", while team 3 adds "Enquiry.tID =3" as well.
                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID & " "

                        End If
                    Case "Team"
                        ' In Team scope the team is always filtered; an employee ID of 0 means the
                        ' whole team, and any other value also narrows the list to that employee.
                        If wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        ' Both IDs -1 adds nothing; team 3 with employee 0 adds only the team;
                        ' team 3 with employee 5 adds both. A combination such as team -1 with
                        ' employee 5 matches no branch and adds no condition.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then

                            ls_SQL = ls_SQL

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select


            Else
                ' Other editions restrict only My scope, to the title employee; the other scopes
                ' list all open leads.
                If CallingFrm = "My" Then
                    ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID
                End If
            End If
            ' The empID > 0 condition drops leads that have no assigned employee, in every scope
            ' and edition.
            ls_SQL = ls_SQL & " AND Enquiry.empID > 0 ORDER BY Enquiry.enqNextFupDate, Enquiry.enqDate ASC"
            dt_followup = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_followup
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Same flow as Today for the previous day, with the date computed here from Today rather than
    ''' through DatePeriod.
    ''' </summary>
    Private Sub tsmiYesterday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiYesterday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_date As Date
        Try
            ldt_date = Today.Date.AddDays(-1)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_date
            dtpToDate.Value = ldt_date

            wp_FillByDateFilter(ldt_date, ldt_date)
            lblFiltered.Text = "Followup Date " & FormatDateTime(ldt_date, DateFormat.ShortDate)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTomorrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiTomorrow.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_date As Date
        Try
            ' Tomorrow is today plus one day; both pickers are checked so the fill applies it as
            ' both the lower and the upper bound.
            ldt_date = Today.Date.AddDays(1)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_date
            dtpToDate.Value = ldt_date

            wp_FillByDateFilter(ldt_date, ldt_date)
            lblFiltered.Text = "Followup Date " & FormatDateTime(ldt_date, DateFormat.ShortDate)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Passes Nothing for both dates with isUnattended set, so only leads without a next follow-up
    ''' date are listed; the date pickers are not changed.
    ''' </summary>
    Private Sub tsmiUnattanded_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiUnattanded.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_date As Object = Nothing
            wp_FillByDateFilter(ldt_date, ldt_date, True)
            lblFiltered.Text = "Unattended Leads"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
