Imports System.Data.SqlClient
Imports QuotationTracker.modConnection
Imports QuotationTracker.BasCommon

' The login the splash (frmWelcome) opens: checks the login ID and password against Employee and sets the session
' globals the rest of the program reads. The System Administrator (gl_EmpID and gl_ProfileID -1) signs in with the
' database login of the settings file.
Public Class frmLogin

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only the login ID is trimmed; the password is compared exactly as typed.
        Dim ls_LoginID As String = Trim(txtLoginID.Text)
        Dim lo_Table As DataTable

        Try
            ' Blank input is rejected before any database call.
            If ls_LoginID = "" Or txtPassword.Text = "" Then
                MsgBox("Please enter the Login ID and Password.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' The settings-file login is checked before the Employee table, so the administrator
            ' never needs an Employee row and gets no stored session ID.
            If ls_LoginID = wf_ReadINI_SQLUserID() And txtPassword.Text = wf_ReadINI_SQLPassword() Then
                ObjectForm.gl_EmpID = -1
                ObjectForm.gl_ProfileID = -1
                ObjectForm.gs_EmployeeName = "System Administrator"
                ObjectForm.gb_Employee_ShowNoTeam = False
                gs_SessionID = ""
            Else
                ' Both values are passed as parameters, and only active employees can match. If
                ' several rows match, the first one is used.
                lo_Table = clsDataStore.Access.FillStatement("SELECT empID, empName, profID, empShowNoTeam FROM Employee" &
                                                             " WHERE empLoginID = @LoginID AND empPassword = @Password AND empIsActive = 1",
                                                             New SqlParameter() {New SqlParameter("@LoginID", ls_LoginID),
                                                                                 New SqlParameter("@Password", txtPassword.Text)})
                ' On no match the form stays open, with the password selected so it can be retyped
                ' at once.
                If lo_Table.Rows.Count = 0 Then
                    MsgBox("Invalid Login ID or Password.", MsgBoxStyle.Exclamation, "QuotationTracker")
                    txtPassword.Focus()
                    txtPassword.SelectAll()
                    Exit Sub
                End If
                With lo_Table.Rows(0)
                    ObjectForm.gl_EmpID = CLng(.Item("empID"))
                    ' A null profile becomes 0, which is different from the administrator's -1.
                    ObjectForm.gl_ProfileID = CLng(IIf(IsDBNull(.Item("profID")), 0, .Item("profID")))
                    ObjectForm.gs_EmployeeName = .Item("empName").ToString()
                    ' AndAlso keeps CBool from running on a DBNull value, which counts as False.
                    ObjectForm.gb_Employee_ShowNoTeam = Not IsDBNull(.Item("empShowNoTeam")) AndAlso CBool(.Item("empShowNoTeam"))
                End With
                ' Each login gets a new GUID, stored on the employee row with the server's time of
                ' the last login.
                gs_SessionID = Guid.NewGuid().ToString()
                clsDataStore.Access.UpdateStatement("UPDATE Employee SET usrSessionID = @SessionID, empLastLoginDate = GETDATE() WHERE empID = @EmpID",
                                                    New SqlParameter() {New SqlParameter("@SessionID", gs_SessionID),
                                                                        New SqlParameter("@EmpID", ObjectForm.gl_EmpID)})
            End If

            ' ow_Main is set before the main window is shown, so code that runs during Show can
            ' already use it.
            ow_Main = frmMain
            frmMain.Show()
            ' The first-run wizard opens until its Finish turns the setting off.
            If CBool(clsDataStore.Access.GetSingleValue("SELECT sscYesNo1 FROM SystemSettingsChild WHERE sscID = @ID",
                                                        New SqlParameter() {New SqlParameter("@ID", CInt(eSystemSettingsChild.Show_Wizard))})) Then frmWizard.Show()
            ' The splash is only hidden, not closed.
            frmWelcome.Hide()
            Me.Close()
        Catch ex As Exception
            ' If the session update fails, the employee globals have already been set and the
            ' login form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel ends the whole program, not just this form.
        Application.Exit()
    End Sub

End Class
