' Checks the employee form before saving, reads two company-wide switches for employee SMS and
' email, and loads the grid of active employees. wf_IsValid runs its checks in a fixed order and
' stops at the first failure. On a failure it marks the control through errProvider and usually
' switches utcEmployee to the tab holding that control. The two settings readers store their
' results in wb_cp_Employee_SMS and wb_cp_Employee_Email. wp_fillgrdEmployee binds query results
' straight to grdEmployee.
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''''' <summary>
    ''''' Is valid
    ''''' </summary>
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid
        ' Any exception is shown in a message box, and the function then ends without a Return, so
        ' it yields False and the save is blocked.
        Try

            ' Trim makes a name of only spaces count as empty. Each passed check clears its
            ' earlier error so a stale icon does not stay after the user corrects the field.
            If Trim(txtName.Text) = "" Then
                errProvider.SetError(txtName, "Please enter the Employee Name.")
                txtName.Focus()
                Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                Return False
            Else
                errProvider.SetError(txtName, "")
            End If
            ''Check Email Filled as Semicolan Seperated 
            If Trim(txtEmail.Text) <> "" Then
                ' The separator format is checked before the addresses themselves. A badly
                ' separated list never reaches IsValidEmail and gets its own message.
                If ClsValidation.IsVaildEmailSeperator(txtEmail.Text) = True Then

                    If ClsValidation.IsValidEmail(txtEmail.Text) = False Then
                        errProvider.SetError(txtEmail, "Please enter valid email Id")
                        Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                        Return False
                    End If
                Else
                    errProvider.SetError(txtEmail, "Email ID should be seperator by ,and ;")
                    Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                    Return False
                End If
            End If
            ' A blank target is allowed. Only non-blank text that IsNumeric rejects fails, so
            ' "1500" passes and "15k" fails. Unlike the other failures, this one does not switch
            ' tabs.
            If Trim(txtMonthlyTarget.Text) <> "" And Not (IsNumeric(Trim(txtMonthlyTarget.Text))) Then
                errProvider.SetError(txtMonthlyTarget, "Please Enter monthly target in numbers only")
                txtMonthlyTarget.Focus()
                Return False
            Else
                errProvider.SetError(txtMonthlyTarget, "")
            End If
            ' The leaving date is compared only when its checkbox is ticked. The comparison is
            ' strict, so a leaving date equal to the joining date passes, and one a day earlier
            ' fails.
            If dtpLeavingDate.Checked = True Then
                If dtpLeavingDate.Value < dtpJoiningDate.Value Then
                    errProvider.SetError(dtpLeavingDate, "Please enter Leaving Date Greater Than Joining Date")
                    dtpLeavingDate.Focus()
                    Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                    Return False
                Else
                    errProvider.SetError(dtpLeavingDate, "")
                End If
            End If


            ' Login ID, password and profile are checked on the LoginDetails tab, after all
            ' Employee Details checks except the two notification checks below.
            If Trim(txtLogin.Text) = "" Then
                errProvider.SetError(txtLogin, "Please enter the Login ID.")
                txtLogin.Focus()
                Me.utcEmployee.Tabs("LoginDetails").Selected = True
                Return False
            Else
                errProvider.SetError(txtLogin, "")
            End If
            If Trim(txtPassword.Text) = "" Then
                errProvider.SetError(txtPassword, "Please enter the Password.")
                txtPassword.Focus()
                Me.utcEmployee.Tabs("LoginDetails").Selected = True
                Return False
            Else
                errProvider.SetError(txtPassword, "")
            End If
            ''Check Profile Filled or Not 
            If IsNothing(cboProfile.SelectedValue) Then
                errProvider.SetError(cboProfile, "Please select the Profile.")
                cboProfile.Focus()
                Me.utcEmployee.Tabs("LoginDetails").Selected = True
                Return False
            Else
                errProvider.SetError(cboProfile, "")
            End If
            ' Ticking email notification requires an address, and ticking SMS requires a mobile
            ' number. Here the text is not trimmed, so spaces alone satisfy these checks.
            If chkEmpEmail.Checked = True And txtEmail.Text = "" Then
                errProvider.SetError(txtEmail, "Please enter Email ID")
                Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                Return False
            Else
                errProvider.SetError(txtEmail, "")
            End If
            If chkEmpSMS.Checked = True And txtMobNo.Text = "" Then
                errProvider.SetError(txtMobNo, "Please enter Mobile Number")
                Me.utcEmployee.Tabs("EmployeeDetails").Selected = True
                Return False
            Else
                errProvider.SetError(txtMobNo, "")
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
    End Function

    ''''' <summary>
    ''''' Gets the CP Setting and re Activate Employee SMS Send flag.
    ''''' </summary>
    Private Sub wp_Get_CP_EmployeeSMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Both settings readers run the same query and differ only in the sscID row: 7 for SMS
            ' and 9 for email.
            Dim sSQL As String = "SELECT " & ClsFieldParser.FieldIsNull("sscYesNo1", 0) & " FROM SystemSettingsChild WHERE sscID = " & 7
            ' CBool turns the single returned value into the flag, so 0 gives False and any
            ' non-zero number gives True.
            wb_cp_Employee_SMS = CBool(clsDataStore.Access.GetSingleValue(sSQL))
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so it returns to the arrow even when an error
        ' was caught and shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''''' <summary>
    ''''' Gets the CP Setting and re Activate Employee email send Flag
    ''''' </summary>
    Private Sub wp_Get_CP_EmployeeEmail()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sSQL As String = "SELECT " & ClsFieldParser.FieldIsNull("sscYesNo1", 0) & " FROM SystemSettingsChild WHERE sscID = " & 9
            wb_cp_Employee_Email = CBool(clsDataStore.Access.GetSingleValue(sSQL))
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ' Update employee grid
    Public Sub wp_fillgrdEmployee()
        ' Get employees Data
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sSQL As String
            ' The LEFT JOIN keeps employees without a matching profile, and their ProfileName is
            ' then empty. Only active employees are listed, sorted by name.
            sSQL = "SELECT Employee.empID,Employee.empName,Employee.empAddress,Employee.empTelNo,Employee.empEmail,Employee.empLoginID,Profile.profName AS ProfileName, empIsActive as [Is Active]  FROM Employee LEFT JOIN Profile ON Employee.profID=Profile.profID " & _
            "WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " ORDER BY empName"

            ' The grid is rebound to a fresh result each time, so calling this after a save shows
            ' the current list.
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(sSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
