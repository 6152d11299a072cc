' Loads the FTP, SMS and e-mail settings rows from SystemSettingsChild into the control-panel
' form, and validates the FTP and DMS attachment inputs. Each retrieve method reads one row by a
' fixed sscID (3 for FTP, 6 and 7 for SMS, 8 and 9 for mail). It copies the generic text, number
' and yes/no columns into that section's controls and decrypts the stored password through
' ClsEncryptDecrypt. It then enables or disables the section from its checkbox and records the
' section name in ObjectForm.gs_Dialog. The validators mark the offending control through
' epControlPanel and stop at the first failing check.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data
Imports System.Data.SqlClient
Imports Outlook = Microsoft.Office.Interop.Outlook


Imports CrystalDecisions
Imports CrystalDecisions.Enterprise
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the FTP attachment section from the sscID 3 row, then sets which of its controls can
    ''' be edited according to the loaded attachment flag.
    ''' </summary>
    Private Sub wp_Retrieve_FTP()

        Dim ld_DiskUsed As Double
        Dim ll_DiskQuota As Long
        Dim ll_MaxAttachmentSize As Long
        Dim ls_password As String
        Dim ls_sql As String


        Dim ldt_PcsWiseStdCost As DataTable

        ' Set before the Try and restored after End Try; because the Catch swallows the error, the
        ' arrow cursor comes back even when loading fails.
        Me.Cursor = Cursors.WaitCursor


        Try


            ldt_PcsWiseStdCost = New DataTable

            ' Column roles for sscID 3: sscText1 is the URL, sscText2 the user, sscText3 the
            ' encrypted password, sscYesNo1 the enable flag, and sscNumber1, sscNumber2 and
            ' sscNumber3 are max file size, quota and used.
            ls_sql = "SELECT sscText1,sscText2,sscText3,sscYesNo1, sscNumber1, sscNumber2, sscNumber3 FROM SystemSettingsChild WHERE sscID = " & 3

            ldt_PcsWiseStdCost = clsDataStore.Access.FillStatement(ls_sql)

            ' Rows(0) assumes the settings row exists; with no row it throws, the Catch shows the
            ' message, and the controls keep their earlier values.
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText1")) Then
                txtFTPUrl.Text = ""
            Else
                txtFTPUrl.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText1"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText2")) Then
                txtFTPUserID.Text = ""
            Else
                txtFTPUserID.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText2"))
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")) Then
                txtFTPPass.Text = ""
            Else
                ' An empty stored password is shown as empty without calling Decrypt, so Decrypt
                ' only ever receives non-empty text.
                If ldt_PcsWiseStdCost.Rows(0).Item("sscText3") = "" Then
                    txtFTPPass.Text = ""
                Else
                    ls_password = ClsEncryptDecrypt.Decrypt(CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")))

                    txtFTPPass.Text = ls_password
                End If
            End If



            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")) Then
                chkAttachS.CheckState = CheckState.Unchecked
            Else
                ' The stored yes/no value is converted to Boolean on assignment.
                chkAttachS.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1")) Then
                txtMaxFileSize_FTP.Text = ""
            Else
                ' CLng rounds any fraction to the nearest whole number, with halves going to the
                ' even neighbour: a stored 2.5 displays as "2" and 3.5 as "4".
                ll_MaxAttachmentSize = CLng(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1"))
                txtMaxFileSize_FTP.Text = CStr(ll_MaxAttachmentSize)
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber2")) Then
                txtDiskQuotaFTP.Text = ""
            Else
                ll_DiskQuota = CLng(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber2"))
                txtDiskQuotaFTP.Text = CStr(ll_DiskQuota)
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber3")) Then
                txtDiskUsedFTP.Text = ""
            Else
                ' Kept as Double so a fractional usage value such as 12.75 is displayed as it is,
                ' unlike the two CLng fields above.
                ld_DiskUsed = CDbl(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber3"))
                txtDiskUsedFTP.Text = CStr(ld_DiskUsed)
            End If

            ' The checked state comes from sscYesNo1 just loaded. Enabling the fields disables
            ' Save, and disabling them enables Save; quota and used boxes are not toggled here.
            If chkAttachS.Checked Then
                txtFTPUserID.Enabled = True
                txtFTPPass.Enabled = True
                txtFTPUrl.Enabled = True
                btnFTPVerify.Enabled = True
                txtMaxFileSize_FTP.Enabled = True
                btnFTPSave.Enabled = False
            Else
                txtFTPUserID.Enabled = False
                txtFTPPass.Enabled = False
                txtFTPUrl.Enabled = False
                btnFTPVerify.Enabled = False
                txtMaxFileSize_FTP.Enabled = False
                ' Runs after the load, so when the flag is off a stored sscNumber1 (for example
                ' 500) is not displayed and the box is left blank.
                txtMaxFileSize_FTP.Text = ""
                btnFTPSave.Enabled = True
            End If
            ' Reached only on the success path; if loading throws, gs_Dialog keeps whatever
            ' section name it held before.
            ObjectForm.gs_Dialog = "Attachments(s)"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Fills the customer SMS section from the sscID 6 row and toggles its controls from the loaded
    ''' flag; unlike the FTP loader it leaves the cursor unchanged.
    ''' </summary>
    Private Sub wp_Retrieve_SMS_Customer()
        Dim ls_password As String
        Dim ls_sql As String

        Dim ldt_PcsWiseStdCost As DataTable

        Try

            ldt_PcsWiseStdCost = New DataTable

            ' sscText1 to sscText5 feed URL, user name, encrypted password, sender name and
            ' signature; sscYesNo1 is the enable flag.
            ls_sql = "SELECT sscText1, sscText2, sscText3 , sscText4, sscText5, sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & 6

            ldt_PcsWiseStdCost = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText1")) Then
                txtCusURL.Text = ""
            Else
                txtCusURL.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText1"))
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText2")) Then
                txtCusUsername.Text = ""
            Else
                txtCusUsername.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText2"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")) Then
                txtCusPassword.Text = ""
            Else
                ' The same empty-password rule as the FTP section: Decrypt is called only for
                ' non-empty stored text.
                If ldt_PcsWiseStdCost.Rows(0).Item("sscText3") = "" Then
                    txtCusPassword.Text = ""
                Else
                    ls_password = ClsEncryptDecrypt.Decrypt(CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")))
                    txtCusPassword.Text = ls_password
                End If
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")) Then
                txtCusSendername.Text = ""
            Else
                txtCusSendername.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText4"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText5")) Then
                txtCusSmsSignature.Text = ""
            Else
                txtCusSmsSignature.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText5"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")) Then
                chkCusSms.CheckState = CheckState.Unchecked
            Else
                chkCusSms.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")
            End If

            ' Enables or disables every field of the section, including the template button, as
            ' one group.
            If chkCusSms.Checked Then

                txtCusURL.Enabled = True
                txtCusUsername.Enabled = True
                txtCusPassword.Enabled = True
                txtCusSendername.Enabled = True
                btnCTemplate.Enabled = True
                txtCusSmsSignature.Enabled = True
            Else
                txtCusURL.Enabled = False
                txtCusUsername.Enabled = False
                txtCusPassword.Enabled = False
                txtCusSendername.Enabled = False
                btnCTemplate.Enabled = False
                txtCusSmsSignature.Enabled = False
            End If

            ' Records which settings section was last loaded successfully.
            ObjectForm.gs_Dialog = "SMS Customer"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Checks the FTP inputs in a fixed order and returns False on failure. A bad URL shows a
    ''' message but lets the later size checks still run; any other failure returns at once.
    ''' </summary>
    Private Function wf_Isvalid_FTP() As Boolean

        Dim lb_Next As Boolean
        Try
            lb_Next = True


            ' The size is required only when the attachment option is checked; the error from a
            ' previous call is cleared otherwise.
            If chkAttachS.Checked = True And txtMaxFileSize_FTP.Text = "" Then
                Me.epControlPanel.SetError(txtMaxFileSize_FTP, "Please enter Maximum File size.")
                Return False
            Else
                epControlPanel.SetError(txtMaxFileSize_FTP, "")
            End If


            If txtFTPUrl.Text.EndsWith("/") Then
                lb_Next = False
                MsgBox("Invalid URL please remove extra / from the end of the URL", MsgBoxStyle.Critical, "QuotationTracker")
            End If


            ' Tested before IsNumeric because IsNumeric accepts decimals: "100.5" is rejected here
            ' even though it is numeric. This and the next check apply whether or not the option
            ' is checked.
            If txtMaxFileSize_FTP.Text.Contains(".") Then
                Me.epControlPanel.SetError(txtMaxFileSize_FTP, "Please enter Numeric value")
                Return False
            End If

            ' Empty text passes; other text must be numeric, so "abc" fails, while "-5" contains
            ' no point and is numeric, so it passes both checks.
            If txtMaxFileSize_FTP.Text <> "" And Not IsNumeric(txtMaxFileSize_FTP.Text) Then
                Me.epControlPanel.SetError(txtMaxFileSize_FTP, "Please enter Numeric value")
                Return False
            Else
                epControlPanel.SetError(txtMaxFileSize_FTP, "")
            End If

            ' lb_Next is False only when the URL check failed.
            If lb_Next = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' After an exception the function ends without a Return, so it yields the Boolean
            ' default False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Function


    ''' <summary>
    ''' Validates the DMS attachment inputs in order, returning False at the first failure, so only
    ''' that control shows an error; an exception also yields False.
    ''' </summary>
    Private Function wf_Isvalid_DMS() As Boolean


        Try

            ' The three required-field checks apply only when chkAttachment is checked. For
            ' example, with the box checked, a path set and an empty size, the size error is shown
            ' and the quota is not examined.
            If chkAttachment.Checked = True And txtDMSpath.Text = "" Then
                Me.epControlPanel.SetError(txtDMSpath, "Please select Attachment Path.")
                Return False
            Else
                epControlPanel.SetError(txtDMSpath, "")
            End If


            If chkAttachment.Checked = True And txtMaxFileSize_Dms.Text = "" Then
                Me.epControlPanel.SetError(txtMaxFileSize_Dms, "Please enter Maximum File size.")
                Return False
            Else
                epControlPanel.SetError(txtMaxFileSize_Dms, "")
            End If

            If chkAttachment.Checked = True And txtDiskQuotaDms.Text = "" Then
                Me.epControlPanel.SetError(txtDiskQuotaDms, "Please enter Disk Quota.")
                Return False
            Else
                epControlPanel.SetError(txtDiskQuotaDms, "")
            End If

            ' The decimal-point and numeric checks on size and quota run even when the box is
            ' unchecked, with the same point-first order as the FTP size.
            If txtMaxFileSize_Dms.Text.Contains(".") Then
                Me.epControlPanel.SetError(txtMaxFileSize_Dms, "Please enter Numeric value")
                Return False
            End If

            If txtMaxFileSize_Dms.Text <> "" And Not IsNumeric(txtMaxFileSize_Dms.Text) Then
                Me.epControlPanel.SetError(txtMaxFileSize_Dms, "Please enter Numeric value")
                Return False
            Else
                epControlPanel.SetError(txtMaxFileSize_Dms, "")
            End If

            If txtDiskQuotaDms.Text.Contains(".") Then
                Me.epControlPanel.SetError(txtDiskQuotaDms, "Please enter Numeric value")
                Return False
            End If

            If txtDiskQuotaDms.Text <> "" And Not IsNumeric(txtDiskQuotaDms.Text) Then
                Me.epControlPanel.SetError(txtDiskQuotaDms, "Please enter Numeric value")
                Return False
            Else
                epControlPanel.SetError(txtDiskQuotaDms, "")
            End If
            ' Reached only when every check above passed, with all related errors cleared.
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Function

    ''' <summary>
    ''' Fills the employee SMS section from the sscID 7 row, using the same column layout and enable
    ''' rule as the customer SMS section.
    ''' </summary>
    Private Sub wp_Retrieve_SMS_Employee()
        Dim ls_sql As String
        Dim ls_password As String

        Dim ldt_PcsWiseStdCost As DataTable

        Try

            ldt_PcsWiseStdCost = New DataTable

            ' sscText1 to sscText5 map to URL, user name, encrypted password, sender name and
            ' signature; sscYesNo1 is the enable flag.
            ls_sql = "SELECT sscText1, sscText2, sscText3 , sscText4 , sscText5, sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & 7

            ldt_PcsWiseStdCost = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText1")) Then
                txtEmpURL.Text = ""
            Else
                txtEmpURL.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText1"))
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText2")) Then
                txtEmpUserName.Text = ""
            Else
                txtEmpUserName.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText2"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")) Then
                txtEmpPwd.Text = ""
            Else
                ' Empty stored passwords bypass Decrypt, as in the other sections.
                If ldt_PcsWiseStdCost.Rows(0).Item("sscText3") = "" Then
                    txtEmpPwd.Text = ""
                Else
                    ls_password = ClsEncryptDecrypt.Decrypt(CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")))
                    txtEmpPwd.Text = ls_password
                End If
            End If
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")) Then
                txtEmpSenderName.Text = ""
            Else
                txtEmpSenderName.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText4"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText5")) Then
                txtEmpSMSsignature.Text = ""
            Else
                txtEmpSMSsignature.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText5"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")) Then
                chkEmpSms.CheckState = CheckState.Unchecked
            Else
                chkEmpSms.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")
            End If

            ' The group is toggled by chkEmpSms, including the template button.
            If chkEmpSms.Checked Then
                txtEmpURL.Enabled = True
                txtEmpUserName.Enabled = True
                txtEmpPwd.Enabled = True
                txtEmpSenderName.Enabled = True
                btnETemplate.Enabled = True
                txtEmpSMSsignature.Enabled = True
            Else
                txtEmpURL.Enabled = False
                txtEmpUserName.Enabled = False
                txtEmpPwd.Enabled = False
                txtEmpSenderName.Enabled = False
                btnETemplate.Enabled = False
                txtEmpSMSsignature.Enabled = False
            End If

            ' Set last, after all controls are filled, so it reflects a complete load.
            ObjectForm.gs_Dialog = "SMS Employee"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub


    ''' <summary>
    ''' Fills the employee e-mail section from the sscID 9 row. Unlike the SMS and FTP rows, the
    ''' password sits in sscText4 and a second flag, sscYesNo2, drives the SSL checkbox.
    ''' </summary>
    Private Sub wp_Retrieve_Mail_Employee()
        Dim ls_password As String
        Dim ls_sql As String

        Dim ldt_PcsWiseStdCost As DataTable

        Try

            ldt_PcsWiseStdCost = New DataTable

            ' Layout: sscText1 name, sscText2 address, sscText3 host, sscNumber1 the number shown
            ' in txtEmpSMTP, sscText4 encrypted password, sscText5 signature, sscYesNo1 enable and
            ' sscYesNo2 SSL.
            ls_sql = "SELECT sscText1,sscText2,sscText3, sscNumber1, sscText4, sscText5, sscYesNo1,sscYesNo2 FROM SystemSettingsChild WHERE sscID = " & 9

            ldt_PcsWiseStdCost = clsDataStore.Access.FillStatement(ls_sql)

            ' The enable flag is loaded first, but the controls are only enabled or disabled after
            ' all fields are filled.
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")) Then
                chkEmpMail.CheckState = CheckState.Unchecked
            Else
                chkEmpMail.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText1")) Then
                txtEmpName.Text = ""
            Else
                txtEmpName.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText1"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText2")) Then
                txtEmpEmail.Text = ""
            Else
                txtEmpEmail.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText2"))
            End If
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")) Then
                txtEmpHostName.Text = ""
            Else
                txtEmpHostName.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText3"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1")) Then
                txtEmpSMTP.Text = ""
            Else
                ' CLng drops any fraction by rounding before display, so a stored 100.0 shows as
                ' "100".
                txtEmpSMTP.Text = CStr(CLng(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1")))
            End If

            ' A stored zero is shown as blank, the same as a null: both 0 and DBNull leave the box
            ' empty.
            If txtEmpSMTP.Text = "0" Then
                txtEmpSMTP.Text = ""
            End If
            ' The password comes from sscText4 in the mail rows; an empty value skips Decrypt.
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")) Then
                txtEmpPasswd.Text = ""
            Else
                If ldt_PcsWiseStdCost.Rows(0).Item("sscText4") = "" Then
                    txtEmpPasswd.Text = ""

                Else
                    ls_password = ClsEncryptDecrypt.Decrypt(CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")))
                    txtEmpPasswd.Text = ls_password

                End If
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText5")) Then
                txtEmpMailSignature.Text = ""
            Else
                txtEmpMailSignature.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText5"))
            End If


            ' SSL state is loaded even when the section is disabled; only its Enabled property
            ' follows the enable flag below.
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo2")) Then
                chkEmpSSl.CheckState = CheckState.Unchecked
            Else
                chkEmpSSl.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo2")
            End If

            ' All seven fields, including the SSL checkbox, follow chkEmpMail together.
            If chkEmpMail.Checked Then
                txtEmpName.Enabled = True
                txtEmpEmail.Enabled = True
                txtEmpHostName.Enabled = True
                txtEmpSMTP.Enabled = True
                txtEmpPasswd.Enabled = True
                chkEmpSSl.Enabled = True
                txtEmpMailSignature.Enabled = True
            Else
                txtEmpName.Enabled = False
                txtEmpEmail.Enabled = False
                txtEmpHostName.Enabled = False
                txtEmpSMTP.Enabled = False
                txtEmpPasswd.Enabled = False
                chkEmpSSl.Enabled = False
                txtEmpMailSignature.Enabled = False
            End If

            ' Marks the employee e-mail section as the one last loaded.
            ObjectForm.gs_Dialog = "Email Employee"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the customer e-mail section from the sscID 8 row with the same column layout,
    ''' zero-as-blank rule and enable logic as the employee mail section.
    ''' </summary>
    Private Sub wp_Retrieve_Mail_Customer()

        Dim ls_password As String
        Dim ls_sql As String

        Dim ldt_PcsWiseStdCost As DataTable

        Try


            ldt_PcsWiseStdCost = New DataTable

            ' Same columns as the sscID 9 query: password in sscText4, SSL flag in sscYesNo2.
            ls_sql = "SELECT sscText1, sscText2, sscText3, sscNumber1, sscText4, sscText5, sscYesNo1,sscYesNo2 FROM SystemSettingsChild WHERE sscID = " & 8

            ldt_PcsWiseStdCost = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")) Then
                chkCusMail.CheckState = CheckState.Unchecked
            Else
                chkCusMail.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo1")
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText1")) Then
                txtCusName.Text = ""
            Else
                txtCusName.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText1"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText2")) Then
                txtCusEmail.Text = ""
            Else
                txtCusEmail.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText2"))
            End If
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText3")) Then
                txtCusHostname.Text = ""
            Else
                txtCusHostname.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText3"))
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1")) Then
                txtCusSMTP.Text = ""
            Else
                ' The number is converted with CLng, and the next check turns a stored 0 into a
                ' blank box, so 0 and DBNull look the same.
                txtCusSMTP.Text = CStr(CLng(ldt_PcsWiseStdCost.Rows(0).Item("sscNumber1")))
            End If

            If txtCusSMTP.Text = "0" Then
                txtCusSMTP.Text = ""
            End If
            ' Decrypt runs only for a non-empty stored password.
            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")) Then
                txtCusPwd.Text = ""
            Else
                If ldt_PcsWiseStdCost.Rows(0).Item("sscText4") = "" Then
                    txtCusPwd.Text = ""

                Else
                    ls_password = ClsEncryptDecrypt.Decrypt(CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText4")))
                    txtCusPwd.Text = ls_password

                End If
            End If

            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscText5")) Then
                txtCusMailSignature.Text = ""
            Else
                txtCusMailSignature.Text = CStr(ldt_PcsWiseStdCost.Rows(0).Item("sscText5"))
            End If


            If IsDBNull(ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo2")) Then
                chkCusSSL.CheckState = CheckState.Unchecked
            Else
                chkCusSSL.Checked = ldt_PcsWiseStdCost.Rows(0).Item("sscYesNo2")
            End If

            ' chkCusMail, loaded at the start, decides whether all seven customer mail fields are
            ' editable.
            If chkCusMail.Checked Then
                txtCusName.Enabled = True
                txtCusEmail.Enabled = True
                txtCusHostname.Enabled = True
                txtCusSMTP.Enabled = True
                txtCusPwd.Enabled = True
                chkCusSSL.Enabled = True
                txtCusMailSignature.Enabled = True
            Else
                txtCusName.Enabled = False
                txtCusEmail.Enabled = False
                txtCusHostname.Enabled = False
                txtCusSMTP.Enabled = False
                txtCusPwd.Enabled = False
                chkCusSSL.Enabled = False
                txtCusMailSignature.Enabled = False
            End If

            ObjectForm.gs_Dialog = "Email Customer"

        Catch ex As Exception
            ' A missing row or a failed decrypt lands here, leaving partly filled controls and
            ' gs_Dialog unchanged.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
End Class
