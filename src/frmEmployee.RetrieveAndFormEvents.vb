Imports System.ComponentModel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Loads the employee whose ID is in wl_EmpID into the detail controls, then fills the adhoc
    ''' team and adhoc employee tables and, for edition 5, the team list. It ends by setting bw_flag
    ''' from the licence. grdEmployee_CellClick calls it after wp_Clear and wp_Fill_TeamBy_EmpID.
    ''' Any exception is shown in a message box, and the Finally block restores the cursor.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim as_sql As String
        Dim adt_Table As New DataTable
        Dim ai_TotRowCount As Integer = 0
        ' ai_NYoUsers receives the count of active employees and ai_TotRowCount the licensed
        ' number of users; only the licence check at the end uses them.
        Dim ai_NYoUsers As Integer = 0
        Dim itm As Object
        Dim dt_Team As DataTable

        Try
            Me.Cursor = Cursors.WaitCursor

            ' wl_EmpID is appended as a number, so it must be set before this runs. If no row
            ' matches, for example with an ID of 0, every control update below is skipped and only
            ' the licence check runs.
            as_sql = " SELECT empName,empAddress,empTelNo,empMobileNo,empEmail, empLoginID,empPassword," & _
                      "empReason_usrcID,empJoinDate,empLeaveDate , empRemarks,profID,empIsActive," & _
                      "empShowCustomer_syscID,empMonthlyTarget, empSMSLead,empEmailLead,empDesignation_usrcID," & _
                      " empCoordinator_empID,empAssignLeads, empShowNoTeam, empDefaultTeam_tid" & _
                      " FROM Employee WHERE empID=" & wl_EmpID

            adt_Table = clsDataStore.Access.FillStatement(as_sql)

            If adt_Table.Rows.Count > 0 Then
                ' Each nullable text column is read with IsDBNull first, so a null becomes an
                ' empty string instead of raising an error on the String assignment.
                txtName.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empName")), "", adt_Table.Rows(0).Item("empName"))
                txtAddress.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empAddress")), "", adt_Table.Rows(0).Item("empAddress"))
                txtTelNo.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empTelNo")), "", adt_Table.Rows(0).Item("empTelNo"))
                txtMobNo.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empMobileNo")), "", adt_Table.Rows(0).Item("empMobileNo"))
                txtEmail.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empEmail")), "", adt_Table.Rows(0).Item("empEmail"))
                txtLogin.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empLoginID")), "", adt_Table.Rows(0).Item("empLoginID"))
                txtPassword.Text = IIf(IsDBNull(adt_Table.Rows(0).Item("empPassword")), "", adt_Table.Rows(0).Item("empPassword"))

                ' For a null foreign key, SelectedValue is set to -1, which matches no row unless
                ' -1 is an ID in the bound list, so nothing is selected. wp_SetCboDesignation
                ' depends on the same behaviour when it checks SelectedIndex.
                If IsDBNull(adt_Table.Rows(0).Item("empReason_usrcID")) Then
                    cboLeaveReason.SelectedValue = -1
                Else
                    cboLeaveReason.SelectedValue = adt_Table.Rows(0).Item("empReason_usrcID")
                End If

                If IsDBNull(adt_Table.Rows(0).Item("profID")) Then
                    cboProfile.SelectedValue = -1
                Else
                    cboProfile.SelectedValue = adt_Table.Rows(0).Item("profID")
                End If

                ' A null date still gives the picker a value (today) but unchecks it, so the
                ' Checked state carries whether a date exists. The date shown alone does not.
                If IsDBNull(adt_Table.Rows(0).Item("empJoinDate")) Then
                    dtpJoiningDate.Value = Today
                    dtpJoiningDate.Checked = False
                Else
                    dtpJoiningDate.Value = adt_Table.Rows(0).Item("empJoinDate")
                    dtpJoiningDate.Checked = True
                End If

                If IsDBNull(adt_Table.Rows(0).Item("empLeaveDate")) Then
                    dtpLeavingDate.Value = Today
                    dtpLeavingDate.Checked = False
                Else
                    dtpLeavingDate.Value = adt_Table.Rows(0).Item("empLeaveDate")
                    dtpLeavingDate.Checked = True
                End If
                If (IsDBNull(adt_Table.Rows(0).Item("empRemarks"))) Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = adt_Table.Rows(0).Item("empRemarks")
                End If

                ' A null flag maps to unchecked; otherwise the stored Boolean is assigned directly
                ' to Checked.
                If adt_Table.Rows(0).IsNull("empIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = adt_Table.Rows(0).Item("empIsActive")
                End If

                ' For edition 5 the counter shows the remarks length against the box limit. For
                ' example, 12 characters with MaxLength 500 shows "12/500".
                If modLogin.lg_Edition = 5 Then
                    lblNotesCount.Text = txtRemarks.Text.Length & "/" & Me.txtRemarks.MaxLength
                End If

                ' Non-null designations go through wp_SetCboDesignation, which can add the entry
                ' to the list when the ID is not already there.
                If adt_Table.Rows(0).IsNull("empDesignation_usrcID") Then

                    cboDesignation.SelectedValue = -1

                Else
                    wp_SetCboDesignation(CLng(adt_Table.Rows(0).Item("empDesignation_usrcID")))

                End If

                If adt_Table.Rows(0).IsNull("empCoordinator_empID") Then

                    cboCoordinator.SelectedValue = -1

                Else
                    cboCoordinator.SelectedValue = adt_Table.Rows(0).Item("empCoordinator_empID")

                End If

                ' This must come after chkIsActive is loaded above, because both deactivate menu
                ' items follow its state. For an inactive employee they are disabled.
                If Not chkIsActive.Checked Then

                    tsmiDeactivateUsers.Enabled = False
                    tsmiDeactivateUsersTransferData.Enabled = False

                Else
                    tsmiDeactivateUsers.Enabled = True
                    tsmiDeactivateUsersTransferData.Enabled = True


                End If
                ' A null show-customer value falls back to 0, unlike the -1 used for the other
                ' combo boxes.
                If adt_Table.Rows(0).IsNull("empShowCustomer_syscID") Then

                    cboShowCustomer.SelectedValue = 0

                Else

                    cboShowCustomer.SelectedValue = adt_Table.Rows(0).Item("empShowCustomer_syscID")

                End If

                If adt_Table.Rows(0).IsNull("empMonthlyTarget") Then

                    ' The Integer 0 becomes the text "0" through implicit conversion.
                    txtMonthlyTarget.Text = 0

                Else
                    txtMonthlyTarget.Text = adt_Table.Rows(0).Item("empMonthlyTarget")
                End If

                If adt_Table.Rows(0).IsNull("empSMSLead") Then

                    chkEmpSMS.CheckState = CheckState.Unchecked

                Else
                    chkEmpSMS.Checked = adt_Table.Rows(0).Item("empSMSLead")
                End If

                If adt_Table.Rows(0).IsNull("empEmailLead") Then

                    chkEmpEmail.CheckState = CheckState.Unchecked

                Else
                    chkEmpEmail.Checked = adt_Table.Rows(0).Item("empEmailLead")
                End If

                If adt_Table.Rows(0).IsNull("empAssignLeads") Then

                    chkAssignLeads.CheckState = CheckState.Unchecked

                Else
                    chkAssignLeads.Checked = adt_Table.Rows(0).Item("empAssignLeads")
                End If

                If adt_Table.Rows(0).IsNull("empShowNoTeam") Then

                    chkAllowNoTeam.CheckState = CheckState.Unchecked

                Else
                    chkAllowNoTeam.Checked = adt_Table.Rows(0).Item("empShowNoTeam")
                End If

                ' cboDefaultTeam was just filled by wp_Fill_TeamBy_EmpID with this employee's
                ' active teams. A stored default team that is not in that list ends up with no
                ' selection.
                If adt_Table.Rows(0).IsNull("empDefaultTeam_tid") Then
                    cboDefaultTeam.SelectedValue = -1
                Else
                    cboDefaultTeam.SelectedValue = adt_Table.Rows(0).Item("empDefaultTeam_tid")
                End If
                ' In edition 1, employee ID 1 has name, login, profile and Delete locked. Every
                ' other ID unlocks them again, so moving between rows resets the state.
                If modLogin.lg_Edition = 1 Then
                    If wl_EmpID = 1 Then
                        txtName.Enabled = False
                        txtLogin.Enabled = False
                        cboProfile.Enabled = False
                        btnDelete.Enabled = False
                    Else
                        txtName.Enabled = True
                        txtLogin.Enabled = True
                        cboProfile.Enabled = True
                        btnDelete.Enabled = True

                    End If

                End If

                txtName.Focus()

                ' The results go into the form-level odt_Team and odt_Employee tables through the
                ' FillStatement overload that takes a table. Column 0 of each grid is hidden again
                ' after every fill.
                as_sql = "SELECT AdhocTeam.attID, AdhocTeam.attReportingTo_EmpID, AdhocTeam.tID, Team.tName " & _
                          "FROM AdhocTeam LEFT JOIN Team ON AdhocTeam.tID = Team.tID " & _
                          "WHERE (((AdhocTeam.attReportingTo_EmpID)=" & wl_EmpID & "))"
                clsDataStore.Access.FillStatement(as_sql, odt_Team)
                grdAdhocTeam.Columns(0).Visible = False

                as_sql = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID, Employee.empName " & _
                         "FROM AdhocEmployee LEFT JOIN Employee ON AdhocEmployee.empID = Employee.empID " & _
                         "WHERE (((AdhocEmployee.ateReportingTo_EmpID)=" & wl_EmpID & "))"
                clsDataStore.Access.FillStatement(as_sql, odt_Employee)
                grdAdhocEmployee.Columns(0).Visible = False

                ' Lists the teams the employee belongs to plus the teams they own (Team.empID),
                ' with the owned ones suffixed "(Owner)". UNION ALL keeps duplicates, so a team
                ' that is both joined and owned appears twice. ORDER BY sorts the combined result
                ' by name.
                If modLogin.lg_Edition = 5 Then
                    itm = "(Owner)"
                    as_sql = "SELECT Team.tID,tName FROM Team LEFT JOIN TeamEmployee ON Team.tID = TeamEmployee.tID WHERE TeamEmployee.empID = " & wl_EmpID & " UNION ALL " & _
                    "SELECT Team.tID,tName + '(Owner)' AS tName FROM Team  WHERE empID = " & wl_EmpID & " ORDER BY tName"

                    dt_Team = clsDataStore.Access.FillStatement(as_sql)
                    lstTeam.DataSource = dt_Team
                    lstTeam.DisplayMember = "tName"
                    lstTeam.ValueMember = "tID"
                    ' Leaves no team selected after rebinding.
                    lstTeam.SelectedIndex = -1
                End If

                ' Clears validation marks left over from the previously shown record.
                errProvider.SetError(txtName, "")
                errProvider.SetError(txtLogin, "")
                errProvider.SetError(txtPassword, "")
                errProvider.SetError(cboProfile, "")
            End If

            ' Runs whether or not a row was found. For licence types other than 1, bw_flag becomes
            ' False only when the active count equals the licensed count exactly and this employee
            ' is inactive. For example, with 5 of 5 active and an inactive employee loaded,
            ' bw_flag is False; with 4 of 5 it is True.
            If modLogin.lg_LicenseType <> 1 Then

                as_sql = String.Empty
                as_sql = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                ' The scalar result is converted implicitly to Integer.
                ai_NYoUsers = clsDataStore.Access.GetSingleValue(as_sql)
                ai_TotRowCount = CType(og_License.NoOfUsers, Integer)

                If ai_NYoUsers = ai_TotRowCount And Not chkIsActive.Checked Then
                    bw_flag = False
                Else
                    bw_flag = True

                End If

            End If
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Selects a designation by ID. An ID of 0 means no selection. If the ID is not in the bound
    ''' list, for example an entry excluded by the active-only filter in wp_fillCboDesignation, the
    ''' name is read from usrChild and a row is appended so that it can be shown.
    ''' </summary>
    Private Sub wp_SetCboDesignation(ByVal DesignationId As Long)
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim newdr As DataRow
            Dim adt_Temp As DataTable
            Dim as_Sql As String
            Dim as_designation As String

            If DesignationId = 0 Then
                cboDesignation.SelectedValue = -1
            Else

                cboDesignation.SelectedValue = DesignationId

                ' SelectedIndex stays -1 after setting SelectedValue when the ID has no matching
                ' row; that is the signal to add one.
                If cboDesignation.SelectedIndex = -1 Then

                    ' The combo's DataSource must be a DataTable. Adding the row to that same
                    ' table makes it appear in the list before it is selected again below.
                    adt_Temp = cboDesignation.DataSource
                    newdr = adt_Temp.NewRow
                    as_Sql = "SELECT usrcName FROM usrChild WHERE usrcID=" & DesignationId

                    as_designation = clsDataStore.Access.GetSingleValue(as_Sql)

                    newdr.Item("usrcID") = DesignationId
                    newdr.Item("usrcName") = as_designation
                    adt_Temp.Rows.Add(newdr)
                    cboDesignation.SelectedValue = DesignationId
                    ' Records that the bound designation list now holds an extra row that the
                    ' database query did not return.
                    wb_Reload_Designation = True

                End If
            End If

        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Reapplies the form title each time the client area is resized.
    ''' </summary>
    Private Sub frmEmployee_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Employee (Users)")
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            ' Key value 27 is Escape; the form closes only after the user confirms.
            If e.KeyValue = 27 Then
                Dim ai_Decision As Long
                ai_Decision = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ai_Decision = vbYes Then
                    wp_Close()
                End If

            End If

            ' Each shortcut runs only when its button or dropdown is both enabled and visible, so
            ' the rights set on the buttons also govern the keys. Ctrl+S moves focus to txtRemarks
            ' before saving, exactly as btnSave_Click does.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then
                            Me.txtRemarks.Focus()
                            wp_Save()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If
                    Case Keys.Control Or Keys.M
                        If tsddbEmpOptions.Enabled And tsddbEmpOptions.Visible Then
                            tsddbEmpOptions.ShowDropDown()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub

    ''' <summary>
    ''' Load order matters. Rights are set first and the lists are filled next. wp_AddtableStyles
    ''' addresses grid columns by index, so it follows wp_DataTable. For edition 5, the email and
    ''' SMS checkboxes are disabled and cleared when their flags are false. The coordinator list is
    ''' filled before the extra controls are hidden.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        txtName.Focus()
        Try

            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            Me.Text = ""

            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_DataTable()
            wp_AddtableStyles()
            wp_FillSearchCombo()
            wp_FillSearchText()
            wp_SetControlEdition()
            wp_SetRemarkLength()
            txtName.Focus()
            If modLogin.lg_Edition = 5 Then
                wp_Get_CP_EmployeeEmail()
                wp_Get_CP_EmployeeSMS()
                If Not wb_cp_Employee_Email Then
                    chkEmpEmail.Enabled = False
                    chkEmpEmail.Checked = False
                End If

                If Not wb_cp_Employee_SMS Then
                    chkEmpSMS.Enabled = False
                    chkEmpSMS.Checked = False
                End If

            End If
            wp_fillCbo_Coordinator()
            wp_HideControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Hides the assign-leads checkbox and the monthly-target box unconditionally. wp_Retrieve
    ''' still writes values into them.
    ''' </summary>
    Private Sub wp_HideControls()
        Me.Cursor = Cursors.WaitCursor
        Try
            chkAssignLeads.Visible = False
            lblMonthlyTarget.Visible = False
            txtMonthlyTarget.Visible = False

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the detail controls, removes any grid selection so that no row appears chosen, and
    ''' switches to the details tab.
    ''' </summary>
    Private Sub wp_New()
        Try
            wp_Clear()
            grdEmployee.ClearSelection()
            utcEmployee.Tabs.Item("EmployeeDetails").Selected = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.txtRemarks.Focus()
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Employee ID 1 is always refused. For any other positive ID the user must confirm, and then
    ''' six count queries over the Team, TeamEmployee, Enquiry, Followup, AdhocEmployee and
    ''' QuotationHeader tables are handed to CanDeleteStatements. wp_Delete runs only when it allows
    ''' the delete. An ID of 0 or less asks the user to select an employee and marks the grid.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim coll_StatementString As New Microsoft.VisualBasic.Collection

        Try

            If wl_EmpID = 1 Then
                MsgBox("User Admin can not be deleted", MsgBoxStyle.Information, "QuotationTracker")
                Exit Sub

            ElseIf wl_EmpID > 0 And wl_EmpID <> 1 Then

                If MessageBox.Show("Do you wish to delete selected Employee ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    coll_StatementString.Add(" SELECT COUNT(1) FROM Team WHERE empID=" & wl_EmpID)
                    coll_StatementString.Add(" SELECT COUNT(1) FROM TeamEmployee WHERE empID = " & wl_EmpID)
                    coll_StatementString.Add(" SELECT COUNT(1) FROM Enquiry WHERE empID = " & wl_EmpID)
                    coll_StatementString.Add(" SELECT COUNT(1) FROM Followup WHERE empID =" & wl_EmpID)
                    coll_StatementString.Add(" SELECT COUNT(1) FROM AdhocEmployee WHERE empID=" & wl_EmpID)
                    coll_StatementString.Add(" SELECT COUNT(1) FROM QuotationHeader WHERE empID=" & wl_EmpID)

                    ' When deletion is refused, the message lists the modules returned by
                    ' wf_UsedInModules.
                    If clsDataStore.Access.CanDeleteStatements(coll_StatementString) Then

                        wp_Delete()
                    Else
                        MsgBox("Could not delete Employee" & vbCrLf & "The Selected Employee is already used in one or more of the following modules:" & vbCrLf & wf_UsedInModules(), MsgBoxStyle.Critical, "QuotationTracker")
                    End If

                End If
            Else
                MsgBox("Please select employee to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(Me.grdEmployee, "Please select employee to delete")
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets wl_EmpID and clears ObjectForm.ObjFrmEmployee, so the shared reference no longer
    ''' points to this closing form.
    ''' </summary>
    Private Sub frmEmployee_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_EmpID = 0
            ObjectForm.ObjFrmEmployee = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid exits at once, and the Finally block still restores the cursor. Otherwise the
    ''' sequence is: clear the controls, read the ID, fill the default-team list, load the record
    ''' and apply the Modify right. The team list must be filled before wp_Retrieve, which selects a
    ''' value from it.
    ''' </summary>
    Private Sub grdEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployee.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If grdEmployee.Rows.Count = 0 Then Exit Sub

            wp_Clear()

            ' Column 0 holds empID in both the search and show-all queries.
            wl_EmpID = CInt(grdEmployee(0, grdEmployee.CurrentRow.Index).Value)
            wp_Fill_TeamBy_EmpID()

            wp_Retrieve()

            wp_CheckRightsOnGridClick()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboDefaultTeam with the active teams the employee belongs to, sorted by name. The
    ''' WHERE test on temp.empID drops unmatched rows, so the LEFT JOIN returns only member teams.
    ''' </summary>
    Private Sub wp_Fill_TeamBy_EmpID()

        Try
            Dim as_Sql As String = ""
            Dim adt_Temp As DataTable
            adt_Temp = New DataTable

            as_Sql = "SELECT t.tID,t.tName from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID WHERE temp.empID=" & wl_EmpID _
                                            & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) _
                                            & " "

            ' The trailing space added above keeps ORDER BY separate from the last condition.
            as_Sql = as_Sql & " ORDER BY t.tName "
            adt_Temp = clsDataStore.Access.FillStatement(as_Sql)
            cboDefaultTeam.DataSource = adt_Temp
            cboDefaultTeam.ValueMember = "tID"
            cboDefaultTeam.DisplayMember = "tName"
            ' Leaves no default team selected until wp_Retrieve sets one.
            cboDefaultTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The search itself validates the input and rebinds grdEmployee.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
