Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports GalbetiaKey.clsDataStore

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Collects every field from the form, checks the login is unused, then writes the employee row
    ''' and its adhoc team and adhoc employee links inside one transaction. Afterwards it reloads
    ''' the list and resets the form.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

        Me.Cursor = Cursors.WaitCursor

        Dim wl_ID As Long
        Dim wdr_Team, wdr_Employee As DataRow
        Dim wl_ShowCustomerID, wl_DesignationID, wl_CoordinatorID, wl_DefaultTeamID As Long
        Dim wm_AdhocTeamID, wm_AdhocEmployeeID As Integer
        Dim wb_SMSleads, wb_Emailleads, wb_AssignLeads, wb_AllowNoTeam As Boolean
        Dim wd_MonthlyTarget As Double
        Dim ws_SQL As String = String.Empty
        Dim ws_Address, ws_Name, ws_JoiningDate, ws_leavingDate, ws_LeaveReason, ws_TelNo, ws_MobNo, ws_Email, ws_Remarks As String
        wm_AdhocTeamID = 0
        wm_AdhocEmployeeID = 0

        ' Created before the Try so the Catch block can reach it to roll back.
        Dim wlo_Tran As New clsDataStore.Access.Transaction
        Try

            ' The date is wrapped in single quotes here, so the INSERT below adds it without
            ' quotes of its own.
            ws_JoiningDate = "'" & Format(Me.dtpJoiningDate.Value.Date, "yyyy-MM-dd") & "'"

            ' An unchecked leaving date becomes the bare SQL keyword NULL, with no quotes, so the
            ' column gets a real null and not a string.
            If Me.dtpLeavingDate.Checked = False Then
                ws_leavingDate = "NULL"
            Else
                ws_leavingDate = "'" & Format(Me.dtpLeavingDate.Value.Date, "yyyy-MM-dd") & "'"
            End If

            If Me.txtName.Text = "" Then
                ws_Name = ""
            Else
                ' Each single quote is doubled so the text can sit inside a quoted SQL literal,
                ' e.g. it's becomes it''s.
                ws_Name = Trim(Me.txtName.Text.Replace("'", "''"))
            End If

            If Me.txtAddress.Text = "" Then
                ws_Address = ""
            Else
                ws_Address = Trim(Me.txtAddress.Text.Replace("'", "''"))
            End If

            If Me.txtTelNo.Text = "" Then
                ws_TelNo = ""
            Else
                ws_TelNo = Trim(Me.txtTelNo.Text.Replace("'", "''"))
            End If

            If Me.txtMobNo.Text = "" Then
                ws_MobNo = ""
            Else
                ws_MobNo = Trim(Me.txtMobNo.Text.Replace("'", "''"))
            End If

            If Me.txtEmail.Text = "" Then
                ws_Email = ""
            Else
                ws_Email = Trim(Me.txtEmail.Text.Replace("'", "''"))
            End If

            ' With no reason selected, 0 is assigned to a String and so becomes "0". The INSERT
            ' then writes it quoted as '0'.
            If IsNothing(Me.cboLeaveReason.SelectedValue) = True Then
                ws_LeaveReason = 0
            Else
                ws_LeaveReason = Me.cboLeaveReason.SelectedValue
            End If

            If Me.txtRemarks.Text = "" Then
                ws_Remarks = ""
            Else
                ws_Remarks = Trim(Me.txtRemarks.Text.Replace("'", "''"))
            End If

            If Me.txtLogin.Text <> "" Then

                ' If the login is already taken, the error is flagged on the login tab and Exit
                ' Try leaves before BeginTransaction, so nothing is written. Execution then
                ' continues at the cursor reset after End Try.
                If wf_CheckLoginIdExist("SELECT empid FROM Employee WHERE empLoginID ='" & Trim(Me.txtLogin.Text.Replace("'", "''")) & "'") = True Then

                    errProvider.SetError(txtLogin, "LoginID already exist.")
                    utcEmployee.Tabs("LoginDetails").Selected = True
                    Exit Try

                Else
                    errProvider.SetError(txtLogin, "")
                End If

            End If



            If IsNothing(Me.cboShowCustomer.SelectedValue) = True Then
                wl_ShowCustomerID = 0
            Else
                wl_ShowCustomerID = Me.cboShowCustomer.SelectedValue
            End If

            ' An empty target is stored as 0. CDbl reads the text using the current culture, while
            ' the INSERT writes it with the invariant culture so the decimal separator is always a
            ' period.
            If Me.txtMonthlyTarget.Text = "" Then
                wd_MonthlyTarget = 0
            Else
                wd_MonthlyTarget = CDbl(Me.txtMonthlyTarget.Text)
            End If

            If IsNothing(Me.cboDesignation.SelectedValue) = True Then
                wl_DesignationID = 0
            Else
                wl_DesignationID = Me.cboDesignation.SelectedValue
            End If

            If IsNothing(Me.cboCoordinator.SelectedValue) = True Then
                wl_CoordinatorID = 0
            Else
                wl_CoordinatorID = Me.cboCoordinator.SelectedValue
            End If

            ' Checked (1) and Indeterminate (2) both convert to True; only Unchecked (0) gives
            ' False.
            wb_SMSleads = CBool(Me.chkEmpSMS.CheckState)
            wb_Emailleads = CBool(Me.chkEmpEmail.CheckState)
            wb_AssignLeads = CBool(Me.chkAssignLeads.CheckState)
            wb_AllowNoTeam = CBool(Me.chkAllowNoTeam.CheckState)

            If IsNothing(Me.cboDefaultTeam.SelectedValue) = True Then
                wl_DefaultTeamID = 0
            Else
                wl_DefaultTeamID = Me.cboDefaultTeam.SelectedValue
            End If


            ' The transaction starts only after all form values are read and the login check has
            ' passed.
            wlo_Tran.BeginTransaction()

            ' The return value of InsertStatement goes into the form-level wl_EmpID, which the
            ' link inserts below use as the reporting employee. chkIsActive.CheckState is written
            ' quoted, as '1' or '0'.
            wl_EmpID = wlo_Tran.InsertStatement(" INSERT INTO Employee(empName, empAddress, empTelNo, empMobileNo, empEmail, empJoinDate, empLeaveDate, empReason_usrcID, empRemarks," & _
                                                                    "empLoginID,empPassword,profID, empIsActive,empShowCustomer_syscID,empMonthlyTarget,empSMSLead, empEmailLead,empDesignation_usrcID, empCoordinator_empID,empAssignLeads,empShowNoTeam,empDefaultTeam_tid)" & _
                                                " VALUES('" & ws_Name & "', '" & ws_Address & "', '" & ws_TelNo & "'," & _
                                                        " '" & ws_MobNo & "', '" & ws_Email & "', " & ws_JoiningDate & ", " & ws_leavingDate & "," & _
                                                        " '" & ws_LeaveReason & "', '" & ws_Remarks & "','" & Trim(Me.txtLogin.Text.Replace("'", "''")) & "','" & Me.txtPassword.Text.Replace("'", "''") & "'," & Me.cboProfile.SelectedValue & "," & "'" & Me.chkIsActive.CheckState & "'," & wl_ShowCustomerID & "," & wd_MonthlyTarget.ToString(Globalization.CultureInfo.InvariantCulture) & "," & _
                                                        " " & ClsValueParser.BooleanValue(wb_SMSleads) & "," & ClsValueParser.BooleanValue(wb_Emailleads) & "," & "" & wl_DesignationID & "," & wl_CoordinatorID & "," & ClsValueParser.BooleanValue(wb_AssignLeads) & "," & ClsValueParser.BooleanValue(wb_AllowNoTeam) & "," & wl_DefaultTeamID & ")")



            ' Rows marked IsDeleted are skipped, so only the teams still in the list are linked.
            For Each wdr_Team In odt_Team.Rows()
                If wdr_Team("IsDeleted") = False Then
                    wl_ID = wlo_Tran.InsertStatement(" INSERT INTO AdhocTeam(AttReportingTo_EmpID,Tid) VALUES(" & wl_EmpID & "," & wdr_Team("tid") & ")")
                End If
            Next


            ' Works the same way as the team loop, linking each employee row that is not flagged
            ' IsDeleted.
            For Each wdr_Employee In odt_Employee.Rows()
                If wdr_Employee("IsDeleted") = False Then
                    wl_ID = wlo_Tran.InsertStatement(" INSERT INTO AdhocEmployee(AteReportingTo_EmpID,empid) VALUES(" & wl_EmpID & "," & wdr_Employee("empid") & ")")
                End If
            Next


            ' The commit comes only after every insert has succeeded. A failure in any of them
            ' jumps to the Catch block, which rolls back the whole set.
            wlo_Tran.CommitTransaction()

            MsgBox("Employee Saved.", MsgBoxStyle.Information, "QuotationTracker")

            ' wp_Fill runs before wp_Clear, and wp_Clear then sets wl_EmpID back to 0, so the form
            ' is left ready for a new entry.
            Call wp_Fill()
            Call wp_Clear()


        Catch ex As Exception

            wlo_Tran.RollbackTransaction()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Returns the form to a blank new-employee state: it empties the inputs and the team and
    ''' employee tables, resets the combos and checkboxes, clears error marks and reapplies rights.
    ''' </summary>
    Public Sub wp_Clear() Implements IMaster.wp_Clear

        Try
            ' A value of 0 means no employee is loaded. wp_Delete builds its WHERE clause from
            ' this value.
            wl_EmpID = 0
            Me.txtName.Text = ""
            Me.txtAddress.Text = ""
            Me.txtTelNo.Text = ""
            Me.txtMobNo.Text = ""
            Me.txtEmail.Text = ""
            Me.txtRemarks.Text = ""
            Me.txtLogin.Text = ""
            Me.txtPassword.Text = ""
            Me.dtpJoiningDate.Value = Today()
            Me.dtpLeavingDate.Value = Today()
            Me.dtpLeavingDate.Checked = False
            Me.chkIsActive.CheckState = CheckState.Checked
            Me.txtMonthlyTarget.Text = ""
            Me.chkEmpEmail.CheckState = CheckState.Unchecked
            Me.chkEmpSMS.CheckState = CheckState.Unchecked
            Me.cboDesignation.SelectedIndex = -1


            Me.odt_Team.Clear()

            Me.odt_Employee.Clear()
            ' The Delete button is enabled only when lg_Edition is 1 and gl_EmpID is 1. In any
            ' other case its current Enabled state is left unchanged.
            If (lg_Edition = 1) And (ObjectForm.gl_EmpID = 1) Then
                btnDelete.Enabled = True
            End If
            txtName.Enabled = True
            txtLogin.Enabled = True
            cboProfile.Enabled = True

            ' Setting SelectedIndex is skipped when the list has no items.
            If cboLeaveReason.Items.Count > 0 Then
                Me.cboLeaveReason.SelectedIndex = -1
            End If

            If cboProfile.Items.Count > 0 Then
                Me.cboProfile.SelectedIndex = -1
            End If

            If cboShowCustomer.Items.Count > 0 Then
                Me.cboShowCustomer.SelectedIndex = -1
            End If
            ' Runs after the name, login and profile controls are re-enabled, so the rights check
            ' has the final say over their state.
            Call wp_CheckRightsOnLoad()
            txtName.Focus()

            errProvider.SetError(Me.txtName, "")
            errProvider.SetError(Me.txtLogin, "")
            errProvider.SetError(Me.txtPassword, "")
            errProvider.SetError(Me.cboProfile, "")
            errProvider.SetError(Me.dtpLeavingDate, "")
            errProvider.SetError(Me.grdEmployee, "")
            errProvider.SetError(Me.txtEmail, "")
            errProvider.SetError(Me.txtMobNo, "")


            ' The designation list is rebuilt only when the flag is set, and the flag is then
            ' cleared so the next clear does not reload it again.
            If Me.wb_Reload_Designation = True Then
                wp_fillCboDesignation()
                Me.wb_Reload_Designation = False
            End If

            ' The coordinator selection is cleared, while both lead checkboxes are set to Checked
            ' by default for the new record.
            Me.cboCoordinator.SelectedIndex = -1
            Me.chkAssignLeads.CheckState = CheckState.Checked
            Me.chkAllowNoTeam.CheckState = CheckState.Checked
            ' Removing these DataSources empties the team list and the default-team combo until
            ' they are bound again.
            Me.lstTeam.DataSource = Nothing
            Me.cboDefaultTeam.SelectedIndex = -1
            Me.cboDefaultTeam.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the employee whose id is in wl_EmpID. If that value is 0, the statement matches
    ''' empID=0.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Try

            Dim ws_SQL As String
            Dim wm_Count As Integer

            ws_SQL = "DELETE FROM Employee WHERE empID=" & wl_EmpID

            wm_Count = clsDataStore.Access.DeleteStatement(ws_SQL)

            ' The list is refreshed and the form cleared only when at least one row was deleted.
            ' If no row matched, no message is shown.
            If wm_Count > 0 Then
                MsgBox("Employee Deleted.", MsgBoxStyle.Information)
                Call wp_Fill()
                Call wp_Clear()
            End If

        Catch ex As Exception
            ' Any error raised by the delete is shown to the user and the form is left as it was.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

End Class
