' Saves and checks the control panel's messaging and financial-year settings. Each save routine
' reads the form's controls, clears them first when the feature's check box is off, encrypts any
' password, and writes one UPDATE to a single SystemSettingsChild row. The row is picked by a
' modLogin.eSystemSettingsChild value, and the write runs inside a Begin/Update/Commit
' transaction. Mail saves go through click handlers that block license type 1, save at once when
' the feature is off, and otherwise need field validation plus a one-time code sent through the
' entered server. The financial-year save button is enabled by the verify button once the chosen
' day and month form a real date.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.SqlClient

Imports QuotationTracker.clsApp
Imports QuotationTracker.clsApp.Utility
Imports QuotationTracker.clsApp.DatePeriod

Imports QuotationTracker.clsDataStore.Access

Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form


#Region " SMTP Related "

#Region " Employee / Galbetia "

    ''' <summary>
    ''' Checks the SMS gateway fields by texting a one-time code to a number the user types and
    ''' asking for it back. Returns True only when the typed code equals the generated one exactly,
    ''' as strings. Missing URL, user name or password stops before anything is sent; the sender
    ''' name may be blank.
    ''' </summary>
    Private Function wf_Verify_SMS_Employee() As Boolean
        Try
            Dim GateWayUrl, UserName, Password, SenderName As String
            GateWayUrl = txtEmpURL.Text
            UserName = txtEmpUserName.Text
            Password = txtEmpPwd.Text
            SenderName = txtEmpSenderName.Text
            Try
                If GateWayUrl = "" Or UserName = "" Or Password = "" Then
                    MsgBox("SMS settings are not configured." & vbNewLine & "Please contact your System Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                    Return False
                End If

                Dim strMobileNo, strOTP, strMessageText As String
                ' InputBox returns an empty string on Cancel. In that case the If below is skipped
                ' and the function ends with the Boolean default, False.
                strMobileNo = InputBox("Please enter valid mobile number.", "Enter Mobile No.")
                Dim objOTP As New OTP
                ' GetOTP_Number(4) produces the code; the same string is both sent and compared,
                ' so its format only has to match itself.
                strOTP = objOTP.GetOTP_Number(4)
                objOTP = Nothing

                strMessageText = "SMS setting OTP is " & strOTP & vbNewLine & vbNewLine & "Powered by QuotationTracker" & vbNewLine & "vendor.example"

                If strMobileNo <> "" Then
                    Dim objSMS As New Utility.SMS
                    ' The gateway gets the password as typed, not encrypted; encryption happens
                    ' only when wp_Save_SMS_Employee stores it.
                    objSMS.SendSMS(GateWayUrl, UserName, Password, SenderName, strMobileNo, strMessageText)
                    objSMS = Nothing

                    Dim strUserInput As String = ""
                    strUserInput = InputBox("Please enter the OTP" & vbNewLine & "OTP has been sms to mobile number: " & strMobileNo)
                    ' An empty reply is treated as a cancel and returns False without the
                    ' invalid-code message.
                    If strUserInput = "" Then Return False
                    If strOTP = strUserInput Then
                        Return True
                    Else
                        MsgBox("Invalid OTP", MsgBoxStyle.Critical, "QuotationTracker")
                        Return False
                    End If
                End If
            Catch ex As Exception
                ' Errors from the gateway call land here, so a failed send shows this message and
                ' returns False instead of asking for a code.
                MsgBox("SMS sending failed." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    ''' <summary>
    ''' Writes the employee SMS settings to the SMS_Employee row. Column mapping: sscText1 URL,
    ''' sscText2 user name, sscText3 encrypted password, sscText4 sender name, sscText5 signature,
    ''' sscYesNo1 enabled flag.
    ''' </summary>
    Private Sub wp_Save_SMS_Employee()
        Dim objTransaction As New clsDataStore.Access.Transaction
        Try
            Dim mstrStmt As String
            Dim mblnEmpSMS As Boolean
            Dim mstrEmpURL, mstrEmpUsername, mstrEmpPwd, mstrsmssenderName, mstrsmssignature As String
            ' When SMS is switched off, the text boxes are blanked first, so the stored row is
            ' cleared along with the flag, not just disabled.
            If chkEmpSms.Checked = False Then
                txtEmpURL.Text = ""
                txtEmpUserName.Text = ""
                txtEmpPwd.Text = ""
                txtEmpSenderName.Text = ""
                txtEmpSMSsignature.Text = ""
            End If
            mblnEmpSMS = chkEmpSms.CheckState
            mstrEmpURL = txtEmpURL.Text
            mstrEmpUsername = txtEmpUserName.Text
            ' The password is encrypted even when empty, so sscText3 holds whatever Encrypt
            ' returns for an empty string.
            mstrEmpPwd = ClsEncryptDecrypt.Encrypt(txtEmpPwd.Text)
            mstrsmssenderName = txtEmpSenderName.Text
            mstrsmssignature = txtEmpSMSsignature.Text

            objTransaction.BeginTransaction()

            ' Each text value has single quotes doubled before it is embedded in the literal, e.g.
            ' "it's" becomes 'it''s'. ClsValueParser.BooleanValue supplies the flag in the form
            ' the statement expects.
            mstrStmt = "UPDATE SystemSettingsChild  " & _
                        "SET sscText1 = '" & Replace(mstrEmpURL, "'", "''") & "'," & _
                        "sscText2 = '" & Replace(mstrEmpUsername, "'", "''") & "'," & _
                        " sscText3 = '" & Replace(mstrEmpPwd, "'", "''") & "'," & _
                        "sscText4 = '" & Replace(mstrsmssenderName, "'", "''") & "'," & _
                        " sscText5 = '" & Replace(mstrsmssignature, "'", "''") & "'," & _
                        " sscYesNo1 = " & ClsValueParser.BooleanValue(mblnEmpSMS) & " " & _
                        " WHERE sscID = " & modLogin.eSystemSettingsChild.SMS_Employee
            objTransaction.UpdateStatement(mstrStmt)
            ' The commit is reached only if UpdateStatement did not throw. An exception skips it
            ' and the success message, and shows the error instead.
            objTransaction.CommitTransaction()
            MsgBox("Employee SMS settings saved!", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Saves employee mail settings. A license type of 1 blocks the save entirely. With mail
    ''' unchecked, the cleared settings are saved without any check. With mail checked,
    ''' wf_Isvalid_Employee must pass and a test mail's code must be entered correctly before
    ''' anything is written.
    ''' </summary>
    Private Sub btnEmailEmpSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailEmpSave.Click
        Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = 1 Then
                MsgBox("Mail option is not available in Trial Edition." & _
                    vbNewLine & "Mail option would be enabled on purchase of license" & _
                    vbNewLine & "Contact Galbetia or mail us at sales@vendor.example for more details", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                ' Exit Try jumps to the cursor reset after the block, so the wait cursor is still
                ' restored.
                Exit Try
            End If
            If chkEmpMail.Checked = False Then
                wp_Save_Mail_Employee()
            Else
                If wf_Isvalid_Employee() = False Then Exit Try
                If wf_Verify_SendMail_Employee() = True Then
                    wp_Save_Mail_Employee()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Writes the customer mail settings to the Email_Customer row. Column mapping: sscText1 name,
    ''' sscText2 sender address, sscText3 host, sscNumber1 port, sscText4 encrypted password,
    ''' sscText5 signature, sscYesNo1 enabled, sscYesNo2 SSL.
    ''' </summary>
    Private Sub wp_Save_Mail_Customer()
        Dim objTransaction As New clsDataStore.Access.Transaction
        Try
            Dim mstrStmt As String
            Dim mblnCusMail, mblnCusSLL As Boolean
            Dim mstrCusName, mstrCusEmail, mstrCusHostname, mstrCusMailSign As String
            Dim mlngCusSmtp As Long
            Dim mstrCusPwd As String

            If chkCusMail.Checked = False Then
                ' Error-provider marks are removed along with the field values, so no stale
                ' validation icons remain once mail is disabled.
                epControlPanel.SetError(txtCusEmail, "")
                epControlPanel.SetError(txtCusHostname, "")
                epControlPanel.SetError(txtCusSMTP, "")
                txtCusName.Text = ""
                txtCusEmail.Text = ""
                txtCusHostname.Text = ""
                txtCusSMTP.Text = ""
                txtCusPwd.Text = ""
                chkCusSSL.CheckState = CheckState.Unchecked
                txtCusMailSignature.Text = ""
                txtCusMailSignature.Text = ""
            End If

            mblnCusMail = chkCusMail.CheckState
            mstrCusName = txtCusName.Text
            mstrCusEmail = txtCusEmail.Text
            mstrCusHostname = txtCusHostname.Text
            ' Val reads leading digits and gives 0 for blank text: "587" gives 587, "25abc" gives
            ' 25, "" gives 0. Because of this, a disabled row always stores port 0 rather than
            ' failing.
            mlngCusSmtp = Val(txtCusSMTP.Text)
            mstrCusPwd = ClsEncryptDecrypt.Encrypt(txtCusPwd.Text)
            ' The SSL flag comes from the check box state; it was forced to Unchecked above when
            ' mail is off.
            mblnCusSLL = chkCusSSL.CheckState
            mstrCusMailSign = txtCusMailSignature.Text

            objTransaction.BeginTransaction()

            mstrStmt = "UPDATE SystemSettingsChild  " & _
                                "SET sscText1 = '" & Replace(mstrCusName, "'", "''") & "'," & _
                                    "sscText2 = '" & Replace(mstrCusEmail, "'", "''") & "'," & _
                                    " sscText3 = '" & Replace(mstrCusHostname, "'", "''") & "'," & _
                                    "sscNumber1 = " & CStr(mlngCusSmtp) & " " & "," & _
                                    "sscText4 = '" & Replace(mstrCusPwd, "'", "''") & "'," & _
                                    "sscText5 = '" & Replace(mstrCusMailSign, "'", "''") & "'," & _
                                    " sscYesNo1 =" & ClsValueParser.BooleanValue(mblnCusMail) & ", " & _
                                    " sscYesNo2 = " & ClsValueParser.BooleanValue(mblnCusSLL) & " " & _
                                    " WHERE sscID = " & modLogin.eSystemSettingsChild.Email_Customer

            objTransaction.UpdateStatement(mstrStmt)
            objTransaction.CommitTransaction()
            MsgBox("Customer Mail settings saved!", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Employee counterpart of wp_Save_Mail_Customer. It writes the same column layout to the
    ''' Email_Employee row and also clears the fields when mail is off.
    ''' </summary>
    Private Sub wp_Save_Mail_Employee()
        Dim objTransaction As New clsDataStore.Access.Transaction
        Try
            Dim mstrStmt As String
            Dim mblnEmpMail, mblnEmpSSL As Boolean
            Dim mstrEmpName, mstrEmpEmail, mstrEmpHostname, mstrEmpMailSign As String
            Dim mlngEmpSmtp As Long
            Dim mstrEmpPwd As String

            If chkEmpMail.Checked = False Then
                epControlPanel.SetError(txtEmpEmail, "")
                epControlPanel.SetError(txtEmpHostName, "")
                epControlPanel.SetError(txtEmpSMTP, "")
                txtEmpName.Text = ""
                txtEmpEmail.Text = ""
                txtEmpHostName.Text = ""
                txtEmpSMTP.Text = ""
                txtEmpPasswd.Text = ""
                chkEmpSSl.CheckState = CheckState.Unchecked
                txtEmpMailSignature.Text = ""
            End If

            mblnEmpMail = chkEmpMail.CheckState
            mstrEmpName = txtEmpName.Text
            mstrEmpEmail = txtEmpEmail.Text
            mstrEmpHostname = txtEmpHostName.Text
            mlngEmpSmtp = Val(txtEmpSMTP.Text)
            mstrEmpPwd = ClsEncryptDecrypt.Encrypt(txtEmpPasswd.Text)
            mblnEmpSSL = chkEmpSSl.CheckState
            mstrEmpMailSign = txtEmpMailSignature.Text

            objTransaction.BeginTransaction()
            mstrStmt = "UPDATE SystemSettingsChild  " & _
                       "SET sscText1 = '" & Replace(mstrEmpName, "'", "''") & "'," & _
                       "sscText2 = '" & Replace(mstrEmpEmail, "'", "''") & "'," & _
                       " sscText3 = '" & Replace(mstrEmpHostname, "'", "''") & "'," & _
                       "sscNumber1 = " & CStr(mlngEmpSmtp) & " " & "," & _
                       "sscText4 = '" & Replace(mstrEmpPwd, "'", "''") & "'," & _
                       "sscText5 = '" & Replace(mstrEmpMailSign, "'", "''") & "'," & _
                       " sscYesNo1 = " & ClsValueParser.BooleanValue(mblnEmpMail) & "," & _
                       " sscYesNo2 = " & ClsValueParser.BooleanValue(mblnEmpSSL) & " " & _
                       " WHERE sscID = " & modLogin.eSystemSettingsChild.Email_Employee
            objTransaction.UpdateStatement(mstrStmt)
            objTransaction.CommitTransaction()
            MsgBox("Employee Mail settings saved!", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Customer version of the mail save flow. It applies the same license block and the same rule:
    ''' unchecked saves directly, while checked needs validation and a confirmed test mail.
    ''' </summary>
    Private Sub btnMailCusSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailCusSave.Click
        Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = 1 Then
                MsgBox("Mail option is not available in Trial Edition." & _
                    vbNewLine & "Mail option would be enabled on purchase of license" & _
                    vbNewLine & "Contact Galbetia or mail us at sales@vendor.example for more details", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                Exit Try
            End If
            If chkCusMail.Checked = False Then
                wp_Save_Mail_Customer()
            Else
                If wf_Isvalid_Customer() = False Then Exit Try
                If wf_Verify_SendMail_Customer() = True Then
                    wp_Save_Mail_Customer()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sends a test mail with a one-time code through the customer server settings now on screen
    ''' and checks the code the user types back. It returns True only on an exact match. A cancelled
    ''' prompt, a wrong code, or any exception gives False.
    ''' </summary>
    Private Function wf_Verify_SendMail_Customer() As Boolean
        Try
            Dim strUserInput As String = ""
            Dim strToAddress As String = ""
            Dim strCusName, strCusEmail, strCusHostname, strCusPWD As String
            Dim lngCusSmtp As Long
            Dim blnCusSLL As Boolean

            strCusName = txtCusName.Text
            strCusEmail = txtCusEmail.Text
            strCusHostname = txtCusHostname.Text
            ' Unlike the save routine, CLng throws on blank or non-numeric port text. The Catch
            ' then shows the error and the function returns False.
            lngCusSmtp = CLng(txtCusSMTP.Text)
            strCusPWD = txtCusPwd.Text
            blnCusSLL = chkCusSSL.CheckState
            strToAddress = InputBox("Please enter valid email for test mail.", "Email ID")
            ' Cancelling the address prompt returns False before any code is generated or mail is
            ' sent.
            If strToAddress = "" Then Return False
            Dim objOTP As New OTP
            Dim strOTP As String = objOTP.GetOTP_Number(4)
            objOTP = Nothing


            Dim strSubject, strBody As String
            strSubject = "QuotationTracker Email Setting OTP"
            strBody = "Email setting OTP is " & strOTP & vbNewLine & vbNewLine & "Powered by QuotationTracker" & vbNewLine & "vendor.example"
            Dim objMail As New Utility.Mail
            ' The unencrypted password from the text box is used for the test. The SSL check box
            ' value read above is not among the arguments passed.
            objMail.SendMail(strCusHostname, lngCusSmtp, strCusEmail, strCusPWD, strToAddress, strSubject, strBody)
            objMail = Nothing
            ' This prompt runs only after SendMail returns without throwing, so a failed send
            ' never asks for a code.
            strUserInput = InputBox("Please enter the OTP" & vbNewLine & "OTP has been Emailed: " & strToAddress)
            If strUserInput = "" Then Return False
            If strOTP = strUserInput Then
                Return True
            Else
                MsgBox("Invalid OTP", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Function

    ''' <summary>
    ''' Same test-mail round trip as wf_Verify_SendMail_Customer, but it reads the employee mail
    ''' fields. Local variable names keep the Cus prefix even though they hold employee values.
    ''' </summary>
    Private Function wf_Verify_SendMail_Employee() As Boolean
        Try
            Dim strUserInput As String = ""
            Dim strToAddress As String = ""
            Dim strCusName, strCusEmail, strCusHostname, strCusPWD As String
            Dim lngCusSmtp As Long
            Dim blnCusSLL As Boolean

            strCusName = txtEmpName.Text
            strCusEmail = txtEmpEmail.Text
            strCusHostname = txtEmpHostName.Text
            lngCusSmtp = CLng(txtEmpSMTP.Text)
            strCusPWD = txtEmpPasswd.Text
            blnCusSLL = chkEmpSSl.CheckState
            strToAddress = InputBox("Please enter valid email for test mail.", "Email ID")
            If strToAddress = "" Then Return False
            Dim objOTP As New OTP
            Dim strOTP As String = objOTP.GetOTP_Number(4)
            objOTP = Nothing

            Dim strSubject, strBody As String
            strSubject = "QuotationTracker Email Setting OTP"
            strBody = "Email setting OTP is " & strOTP & vbNewLine & vbNewLine & "Powered by QuotationTracker" & vbNewLine & "vendor.example"
            Dim objMail As New Utility.Mail
            objMail.SendMail(strCusHostname, lngCusSmtp, strCusEmail, strCusPWD, strToAddress, strSubject, strBody)
            objMail = Nothing
            strUserInput = InputBox("Please enter the OTP" & vbNewLine & "OTP has been Emailed: " & strToAddress)
            If strUserInput = "" Then Return False
            If strOTP = strUserInput Then
                Return True
            Else
                MsgBox("Invalid OTP", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

#End Region

#End Region

#Region " Year related codes "

    ''' <summary>
    ''' Stores the financial-year start as a day in sscNumber1, a month in sscNumber2 and an enabled
    ''' flag in sscYesNo1 on the Financial_year row. A day or month with no selection is stored as
    ''' 0.
    ''' </summary>
    Private Sub wp_Edit_Financial_Year()
        Cursor = Cursors.WaitCursor
        Dim objTransaction As Transaction
        Dim mstrStmt As String
        Dim lngDD, lngMM As Long
        Dim mblnchkFinYear As Boolean
        Try

            objTransaction = New Transaction

            If chkFinYear.Checked = False Then
                lblFinancialcurrentDate.Text = ""
                ' Setting SelectedValue to -1 when the feature is off aims to leave no selection,
                ' so the null checks below store 0 for day and month.
                cboDate.SelectedValue = -1
                cboMonth.SelectedValue = -1
            End If

            mblnchkFinYear = chkFinYear.CheckState

            ' The day check tests SelectedItem while the month check tests SelectedValue; both
            ' give 0 when the combo has nothing selected.
            If IsNothing(cboDate.SelectedItem) Then
                lngDD = 0
            Else
                lngDD = CLng(cboDate.SelectedValue)
            End If

            If IsNothing(cboMonth.SelectedValue) Then
                lngMM = 0
            Else
                lngMM = CLng(cboMonth.SelectedValue)
            End If

            objTransaction.BeginTransaction()

            mstrStmt = "UPDATE SystemSettingsChild  " & _
                        "SET sscNumber1 = " & CStr(lngDD) & _
                        ",sscNumber2 = " & CStr(lngMM) & " " & _
                        ",sscYesNo1 = " & ClsValueParser.BooleanValue(mblnchkFinYear) & " " & _
                        " WHERE sscID = " & modLogin.eSystemSettingsChild.Financial_year

            objTransaction.UpdateStatement(mstrStmt)

            objTransaction.CommitTransaction()

            MsgBox("Financial Year details saved!", MsgBoxStyle.Information, "QuotationTracker")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the financial-year save. The save button is enabled only by a successful verify, and a
    ''' failed verify disables it.
    ''' </summary>
    Private Sub btnYearSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYearSave.Click
        Cursor = Cursors.WaitCursor
        Try
            Call wp_Edit_Financial_Year()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Checks the chosen day and month, then shows the resulting current financial year. The period
    ''' comes from DatePeriod.FinancialYear.Verify, which fills dteStart and dteEnd by reference.
    ''' </summary>
    Private Sub btnVerifyYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerifyYear.Click
        Cursor = Cursors.WaitCursor
        Dim dteStart, dteEnd As Date
        Dim lngDD, lngMM As Long

        Try

            If wf_IsValidFinanCombo() = True Then
                ' The day is parsed from the combo's displayed text, while the month uses its
                ' SelectedValue.
                lngDD = CLng(cboDate.Text)
                lngMM = CLng(cboMonth.SelectedValue)
                If wf_IsValidDDMM(lngDD, lngMM) = True Then
                    Call DatePeriod.FinancialYear.Verify(lngDD, lngMM, dteStart, dteEnd)
                    ' Both dates are shown as e.g. "01 Apr <year>", matching the "dd MMM yyyy"
                    ' pattern.
                    lblFinancialcurrentDate.Text = "Current Financial Year " & Format(dteStart, "dd MMM yyyy") & " To " & Format(dteEnd, "dd MMM yyyy")
                    MsgBox("Financial Year ...  OK ", MsgBoxStyle.Information, "QuotationTracker")
                    btnYearSave.Enabled = True
                Else
                    MsgBox("Financial Year ...  Not OK ", MsgBoxStyle.Critical, "QuotationTracker")
                    lblFinancialcurrentDate.Text = ""
                    btnYearSave.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Tests whether DD and MM form a real date in the current year. It builds a "year/month/day"
    ''' string for IsDate. For example, day 31 with month 4 fails, and day 29 with month 2 fails
    ''' unless the current year is a leap year.
    ''' </summary>
    Private Function wf_IsValidDDMM(ByVal DD As Long, ByVal MM As Long) As Boolean
        Cursor = Cursors.WaitCursor
        Try
            Dim fromCombine As Long = CLng(System.DateTime.Today.Year)
            If IsDate(fromCombine & "/" & MM & "/" & DD) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Requires a selection in both combos, checking day first. It sets an error-provider message
    ''' and moves focus to the first empty one. On success, any earlier error text is cleared.
    ''' </summary>
    Private Function wf_IsValidFinanCombo() As Boolean
        Cursor = Cursors.WaitCursor
        Try

            If IsNothing(cboDate.SelectedValue) Then
                epControlPanel.SetError(cboDate, "Please Select a Date")
                cboDate.Focus()
                Return False
            Else
                epControlPanel.SetError(cboDate, "")
            End If

            If IsNothing(cboMonth.SelectedValue) Then
                epControlPanel.SetError(cboMonth, "Please Select a Month")
                cboMonth.Focus()
                Return False
            Else
                epControlPanel.SetError(cboMonth, "")
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Function

#End Region

#Region " Gateway URL SMS "

    ''' <summary>
    ''' Opens the employee SMS template pop-up menu 10 pixels right and 15 down from the button's
    ''' top-left corner.
    ''' </summary>
    Private Sub btnETemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnETemplate.Click
        Cursor = Cursors.WaitCursor
        Try
            cmsESMSPopup.Show(btnETemplate, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the customer SMS template pop-up menu at the same offset from its button.
    ''' </summary>
    Private Sub btnCTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCTemplate.Click
        Cursor = Cursors.WaitCursor
        Try
            cmsCSMSPopup.Show(btnCTemplate, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub


#End Region

End Class
