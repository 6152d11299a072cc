' Keeps the settings panel's controls in step with their enable checkboxes, and saves and loads
' the report title, the quotation notes and the chosen report file. Each CheckedChanged handler
' enables or disables one group of inputs and sets that group's Save button to the opposite state.
' Saving the report title runs in a fixed order: wp_VerifyReportTitle rejects single quotes, then
' wp_Edit_ReportTitle writes four text columns of SystemSettingsChild row 11, which
' wp_Retrieve_ReportTitle reads back into the same text boxes. A report file is picked with a
' dialog and checked by file name against lg_Edition, and that check decides whether Save is
' enabled. Handlers show a wait cursor while they run and report exceptions in a message box.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports System.Math
Imports GalbetiaKey

Partial Public Class frmCpNew
    Inherits Form

    ''' <summary>
    ''' Ticking the attachment option enables the folder path, browse, verify, size and quota inputs
    ''' and disables Save. Unticking disables the inputs and enables Save, so a switched-off option
    ''' can be saved without running verification.
    ''' </summary>
    Private Sub chkAttachment_CheckedChanged(sender As Object, e As EventArgs) Handles chkAttachment.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            If chkAttachment.Checked = True Then

                txtDMSpath.Enabled = True
                btnDMSPath.Enabled = True
                btnDMSVerify.Enabled = True
                txtMaxFileSize_Dms.Enabled = True
                ' With Option Strict Off the integer 3 becomes the text "3". It is written every
                ' time the box is ticked, so any size typed earlier is replaced.
                txtMaxFileSize_Dms.Text = 3
                txtDiskQuotaDms.Enabled = True
                btnDMSSave.Enabled = False

            Else

                txtDMSpath.Enabled = False
                btnDMSPath.Enabled = False
                btnDMSVerify.Enabled = False
                txtMaxFileSize_Dms.Enabled = False
                txtDiskQuotaDms.Enabled = False
                btnDMSSave.Enabled = True

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Mirrors chkAttachment_CheckedChanged for the FTP inputs. While the option is ticked Save is
    ''' disabled; unticking enables Save without verification.
    ''' </summary>
    Private Sub chkAttachS_CheckedChanged(sender As Object, e As EventArgs) Handles chkAttachS.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            If chkAttachS.Checked = True Then

                txtFTPUserID.Enabled = True
                txtFTPPass.Enabled = True
                txtFTPUrl.Enabled = True
                btnFTPVerify.Enabled = True
                txtMaxFileSize_FTP.Enabled = True
                txtMaxFileSize_FTP.Text = 3
                btnFTPSave.Enabled = False

            Else

                txtFTPUserID.Enabled = False
                txtFTPPass.Enabled = False
                txtFTPUrl.Enabled = False
                btnFTPVerify.Enabled = False
                txtMaxFileSize_FTP.Enabled = False
                btnFTPSave.Enabled = True

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Turns the employee SMS inputs and the template button on or off as a group.
    ''' </summary>
    Private Sub chkEmpSms_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmpSms.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            Select Case chkEmpSms.Checked
                Case True

                    txtEmpURL.Enabled = True
                    txtEmpUserName.Enabled = True
                    txtEmpPwd.Enabled = True
                    txtEmpSenderName.Enabled = True
                    btnETemplate.Enabled = True
                    txtEmpSMSsignature.Enabled = True
                    ' A default signature is filled in only when the box is empty, so a signature
                    ' the user already typed survives repeated toggling.
                    If txtEmpSMSsignature.Text = "" Then
                        txtEmpSMSsignature.Text = "Powered by QuotationTracker"
                    End If

                ' Unticking disables the inputs but keeps their text, so the values come back if
                ' the option is ticked again.
                Case False
                    txtEmpURL.Enabled = False
                    txtEmpUserName.Enabled = False
                    txtEmpPwd.Enabled = False
                    txtEmpSenderName.Enabled = False
                    btnETemplate.Enabled = False
                    txtEmpSMSsignature.Enabled = False

            End Select

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Same pattern as chkEmpSms_CheckedChanged, applied to the customer SMS inputs and their
    ''' template button.
    ''' </summary>
    Private Sub chkCusSms_CheckedChanged(sender As Object, e As EventArgs) Handles chkCusSms.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            Select Case chkCusSms.Checked
                Case True

                    txtCusURL.Enabled = True
                    txtCusUsername.Enabled = True
                    txtCusPassword.Enabled = True
                    txtCusSendername.Enabled = True
                    btnCTemplate.Enabled = True
                    txtCusSmsSignature.Enabled = True
                    If txtCusSmsSignature.Text = "" Then
                        txtCusSmsSignature.Text = "Powered by QuotationTracker"
                    End If

                Case False
                    txtCusURL.Enabled = False
                    txtCusUsername.Enabled = False
                    txtCusPassword.Enabled = False
                    txtCusSendername.Enabled = False
                    btnCTemplate.Enabled = False
                    txtCusSmsSignature.Enabled = False


            End Select


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Turns the employee mail inputs on or off as a group, including the SSL checkbox. When the
    ''' option is enabled and the signature box is empty, a default signature is filled in.
    ''' </summary>
    Private Sub chkEmpMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmpMail.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            Select Case chkEmpMail.Checked

                Case True


                    txtEmpName.Enabled = True
                    txtEmpEmail.Enabled = True
                    txtEmpHostName.Enabled = True
                    txtEmpSMTP.Enabled = True
                    txtEmpPasswd.Enabled = True
                    chkEmpSSl.Enabled = True
                    txtEmpMailSignature.Enabled = True
                    If txtEmpMailSignature.Text = "" Then
                        txtEmpMailSignature.Text = "Powered by QuotationTracker"
                    End If

                Case False
                    txtEmpName.Enabled = False
                    txtEmpEmail.Enabled = False
                    txtEmpHostName.Enabled = False
                    txtEmpSMTP.Enabled = False
                    txtEmpPasswd.Enabled = False
                    chkEmpSSl.Enabled = False
                    txtEmpMailSignature.Enabled = False


            End Select

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Customer counterpart of chkEmpMail_CheckedChanged, with the same group toggle and the same
    ''' rule of filling the signature only when it is empty.
    ''' </summary>
    Private Sub chkCusMail_CheckedChanged(sender As Object, e As EventArgs) Handles chkCusMail.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            Select Case chkCusMail.Checked

                Case True

                    txtCusName.Enabled = True
                    txtCusEmail.Enabled = True
                    txtCusHostname.Enabled = True
                    txtCusSMTP.Enabled = True
                    txtCusPwd.Enabled = True
                    chkCusSSL.Enabled = True
                    txtCusMailSignature.Enabled = True
                    If txtCusMailSignature.Text = "" Then
                        txtCusMailSignature.Text = "Powered by QuotationTracker"
                    End If

                Case False
                    txtCusName.Enabled = False
                    txtCusEmail.Enabled = False
                    txtCusHostname.Enabled = False
                    txtCusSMTP.Enabled = False
                    txtCusPwd.Enabled = False
                    chkCusSSL.Enabled = False
                    txtCusMailSignature.Enabled = False

            End Select

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Ticking enables the date and month pickers and the verify button and disables Save.
    ''' Unticking reverses all four, so Save becomes available without verification.
    ''' </summary>
    Private Sub chkFinYear_CheckedChanged(sender As Object, e As EventArgs) Handles chkFinYear.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            If chkFinYear.Checked = True Then

                cboDate.Enabled = True
                cboMonth.Enabled = True
                btnVerifyYear.Enabled = True
                btnYearSave.Enabled = False

            Else

                cboDate.Enabled = False
                cboMonth.Enabled = False
                btnVerifyYear.Enabled = False
                btnYearSave.Enabled = True

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiESMS_Click(sender As Object, e As EventArgs) Handles tsmiESMS.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim nemp As String
            nemp = "http://bulksms.mysmsmantra.com:8080/WebSMS/SMSAPI.jsp?username=@un@&password=@pwd@&sendername=@sID@&mobileno=@mno@&message=@msg@"

            txtEmpURL.Text = nemp

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Puts the same URL template into the customer SMS URL box, overwriting any text already
    ''' there.
    ''' </summary>
    Private Sub tsmiCSMS_Click(sender As Object, e As EventArgs) Handles tsmiCSMS.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim nCus As String
            nCus = "http://bulksms.mysmsmantra.com:8080/WebSMS/SMSAPI.jsp?username=@un@&password=@pwd@&sendername=@sID@&mobileno=@mno@&message=@msg@"
            txtCusURL.Text = nCus


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern as the other toggles: ticking enables the backup path, browse and verify
    ''' controls and disables Save; unticking does the reverse.
    ''' </summary>
    Private Sub ChkEnableBup_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEnableBup.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If ChkEnableBup.Checked = True Then

                txtBupPath.Enabled = True
                btnBupPath.Enabled = True
                btnBupVerify.Enabled = True
                btnBupSave.Enabled = False

            Else
                txtBupPath.Enabled = False
                btnBupPath.Enabled = False
                btnBupVerify.Enabled = False
                btnBupSave.Enabled = True

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Passes the link click to wp_selectReportFile and catches its exceptions here, so a failure
    ''' shows a message instead of leaving the handler.
    ''' </summary>
    Private Sub lbllnkQuotation_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbllnkQuotation.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_selectReportFile()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Checks the four report-title boxes in a fixed order and returns False at the first one that
    ''' contains a single quote. Each box checked before the failing one has its error mark cleared.
    ''' Boxes after the failing one keep whatever mark they had before.
    ''' </summary>
    Public Function wp_VerifyReportTitle() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Assigning Nothing to a Boolean gives False. If an exception reaches the Catch, the
        ' function therefore returns False and the caller skips saving.
        wp_VerifyReportTitle = Nothing

        Try


            ' Example: if txtName is "Acme" and txtAddress is "Main St's", txtName's mark is
            ' cleared, txtAddress gets the error, and txtContact and txtTaxNo are not examined.
            If txtName.Text.Contains("'") = True Then
                epControlPanel.SetError(txtName, "Single quote character is not permitted")
                Return False

            Else

                epControlPanel.SetError(txtName, "")

            End If

            If txtAddress.Text.Contains("'") = True Then
                epControlPanel.SetError(txtAddress, "Single quote character is not permitted")
                Return False

            Else

                epControlPanel.SetError(txtAddress, "")

            End If

            If txtContact.Text.Contains("'") = True Then
                epControlPanel.SetError(txtContact, "Single quote character is not permitted")
                Return False

            Else

                epControlPanel.SetError(txtContact, "")

            End If

            If txtTaxNo.Text.Contains("'") = True Then
                epControlPanel.SetError(txtTaxNo, "Single quote character is not permitted")
                Return False

            Else

                epControlPanel.SetError(txtTaxNo, "")

            End If

            Return True


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Only a True result from verification leads to wp_Edit_ReportTitle. A False result, including
    ''' the one produced after an exception, leaves the database unchanged.
    ''' </summary>
    Private Sub btnSaveTitle_Click(sender As Object, e As EventArgs) Handles btnSaveTitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            'if verify fail return no data get saved in database table
            Select Case wp_VerifyReportTitle()
                Case True
                    wp_Edit_ReportTitle()

            End Select


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Writes the four report-title boxes into sscText1 to sscText4 of SystemSettingsChild row 11.
    ''' This is the row wp_Retrieve_ReportTitle reads.
    ''' </summary>
    Public Sub wp_Edit_ReportTitle()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim gUpdateCommand As String
            Dim gRepTitle As String
            Dim gRepAdd As String
            Dim gRepCon As String
            Dim gRepTaxNo As String
            ' The inner Try reports a failed build or update by itself, so the success message
            ' appears only after UpdateStatement returns without throwing.
            Try
                ' Each single quote is doubled so the value cannot close the SQL string literal
                ' early. For example, O'Neil is stored through the literal 'O''Neil'.
                gRepTitle = txtName.Text.Replace("'", "''")
                gRepAdd = txtAddress.Text.Replace("'", "''")
                gRepCon = txtContact.Text.Replace("'", "''")
                gRepTaxNo = txtTaxNo.Text.Replace("'", "''")

                gUpdateCommand = " UPDATE SystemSettingsChild SET sscText1 = '" & gRepTitle & "',sscText2='" & gRepAdd & "',sscText3='" & gRepCon & "', sscText4='" & gRepTaxNo & "' WHERE sscID = " & 11

                clsDataStore.Access.UpdateStatement(gUpdateCommand)
                MsgBox("Report Title saved!", MsgBoxStyle.Information, "QuotationTracker")

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads row 11 of SystemSettingsChild into the same four boxes that wp_Edit_ReportTitle saves
    ''' from.
    ''' </summary>
    Private Sub wp_Retrieve_ReportTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim gobjReader As DataTable = New DataTable
        Try
            Dim sAdminCommand As String
            sAdminCommand = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild WHERE sscID = " & 11

            gobjReader = clsDataStore.Access.FillStatement(sAdminCommand)
            ' If the query returns no rows, Rows(0) throws and the Catch shows the message. Any
            ' boxes already filled before the throw keep their new values.
            If IsDBNull(gobjReader.Rows(0)("sscText1")) = True Then
                txtName.Text = ""
            Else
                txtName.Text = CStr(gobjReader.Rows(0)("sscText1"))
            End If
            If IsDBNull(gobjReader.Rows(0)("sscText2")) = True Then
                txtAddress.Text = ""
            Else
                txtAddress.Text = CStr(gobjReader.Rows(0)("sscText2"))
            End If
            If IsDBNull(gobjReader.Rows(0)("sscText3")) = True Then
                txtContact.Text = ""
            Else
                txtContact.Text = CStr(gobjReader.Rows(0)("sscText3"))
            End If
            If IsDBNull(gobjReader.Rows(0)("sscText4")) = True Then
                txtTaxNo.Text = ""
            Else
                txtTaxNo.Text = CStr(gobjReader.Rows(0)("sscText4"))
            End If
            ' Sets the shared gs_Dialog value only after all four boxes have loaded; an exception
            ' earlier in the method skips this assignment.
            gs_Dialog = "Report Title"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' When lg_LicenseType is 1, a message is shown and nothing is saved. Otherwise the customer
    ''' SMS settings are saved straight away if the option is unticked, or only after
    ''' wf_Verify_SMS_Customer returns True if it is ticked.
    ''' </summary>
    Private Sub btnCusSave_Click(sender As Object, e As EventArgs) Handles btnCusSave.Click

        Try

            'SMS Option is not available in Trial Edition
            If lg_LicenseType = 1 Then
                MsgBox("SMS option is not available in Trial Edition." & vbNewLine & "SMS option would be enabled on purchase of license" & vbNewLine & "Contact Galbetia or mail us at sales@galbetia.com for more details", MsgBoxStyle.Critical, "QuotationTracker")
                Exit Sub
            End If

            If chkCusSms.Checked = False Then

                wp_Save_SMS_Customer()

            Else

                If wf_Verify_SMS_Customer() = True Then

                    wp_Save_SMS_Customer()

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    Private Sub btnVerifyReport_Click(sender As Object, e As EventArgs) Handles btnVerifyReport.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            wp_VerifyReport()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Takes only the file-name part of the path and compares it with the names allowed for the
    ''' current lg_Edition, then enables or disables the report Save button to match. For example,
    ''' C:\Reports\QT_Pro_Quote_SQL.rpt passes when lg_Edition is 4 and fails when it is 3. An
    ''' lg_Edition other than 3, 4, 5 or 7 shows no message and leaves the Save button unchanged.
    ''' </summary>
    Private Sub wp_VerifyReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim fileName As String
            ' The folder is ignored, so any location is accepted as long as the name matches
            ' exactly.
            fileName = Path.GetFileName(txtReportPath.Text)
            Select Case lg_Edition
                Case 3
                    Select Case fileName
                        Case "QT_Std_Quote_Access.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case "QT_Std_Quote_SQL.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case Else
                            MsgBox("Invalid File", MsgBoxStyle.Exclamation, "QuotationTracker")
                            btnSaveReport.Enabled = False

                    End Select
                Case 4
                    Select Case fileName
                        Case "QT_Pro_Quote_Access.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case "QT_Pro_Quote_SQL.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case Else
                            MsgBox("Invalid File", MsgBoxStyle.Exclamation, "QuotationTracker")
                            btnSaveReport.Enabled = False

                    End Select
                Case 7
                    Select Case fileName
                        Case "QT_Pre_Quote_SQL.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case Else
                            MsgBox("Invalid File", MsgBoxStyle.Exclamation, "QuotationTracker")
                            btnSaveReport.Enabled = False

                    End Select
                Case 5
                    Select Case fileName
                        Case "QT_Ent_Quote_SQL.rpt"

                            MsgBox("Report path Ok", MsgBoxStyle.Information, "QuotationTracker")
                            btnSaveReport.Enabled = True

                        Case Else
                            MsgBox("Invalid File", MsgBoxStyle.Exclamation, "QuotationTracker")
                            btnSaveReport.Enabled = False

                    End Select
            End Select

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' The copy runs from this button, whose enabled state wp_VerifyReport sets from the file-name
    ''' check.
    ''' </summary>
    Private Sub btnSaveReport_Click(sender As Object, e As EventArgs) Handles btnSaveReport.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            wp_CopyFlieClientToServer()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' The filter pattern *.RPT* also matches extensions that begin with RPT, such as .rptx. If the
    ''' dialog is cancelled, FileName stays empty and the existing path is kept.
    ''' </summary>
    Private Sub btnReportPath_Click(sender As Object, e As EventArgs) Handles btnReportPath.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ofd As New OpenFileDialog
            With ofd

                .Filter = "RPT files(*.RPT*)|*.RPT*"
                .ShowDialog()
                If .FileName = "" Then

                    'no operation as empty remained
                Else

                    ' GetFullPath returns an absolute path, which is what wp_VerifyReport later
                    ' reduces to a file name.
                    txtReportPath.Text = Path.GetFullPath(ofd.FileName.ToString)

                End If

            End With

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub btnSystemCheck_Click(sender As Object, e As EventArgs) Handles btnSystemCheck.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' The check form opens as an MDI child of ow_Main. Clearing f releases only this local
            ' reference; the form stays open.
            Dim f As New frmSystemCheck
            f.MdiParent = ow_Main
            f.Show()
            f = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Writes txtHeaderNote into sscText1 and txtThankYouNote into sscText2 of SystemSettingsChild
    ''' row 13, doubling single quotes as wp_Edit_ReportTitle does. Unlike the report title, there
    ''' is no check that rejects quotes first.
    ''' </summary>
    Public Sub wp_Edit_Quotation()
        Me.Cursor = Cursors.WaitCursor
        Dim gUpdateCommand As String

        Dim gThanks As String
        Dim gNote As String

        Try
            gThanks = txtHeaderNote.Text.Replace("'", "''")
            gNote = txtThankYouNote.Text.Replace("'", "''")

            gUpdateCommand = " UPDATE SystemSettingsChild SET sscText1 = '" & gThanks & "',sscText2='" & gNote & "' WHERE sscID = " & 13

            clsDataStore.Access.UpdateStatement(gUpdateCommand)
            MsgBox("Quotation Saved!", MsgBoxStyle.Information, "QuotationTracker")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Saves the quotation notes through wp_Edit_Quotation, which shows its own success or error
    ''' message.
    ''' </summary>
    Private Sub btnQuotationThankyouNote_Click(sender As Object, e As EventArgs) Handles btnQuotationThankyouNote.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_Edit_Quotation()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
