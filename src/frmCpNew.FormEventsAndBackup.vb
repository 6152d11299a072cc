' Runs the control panel form from load to close and saves two groups of its settings. On load it
' sizes the tab control and hides or shows tabs and fields by edition and license type. It then
' sets note length limits and retrieves the saved values. Backup settings go from the folder
' picker into txtBupPath; the verify button unlocks the save button, which writes them to the
' backup row of SystemSettingsChild. Report files are copied into an rpt folder chosen by license
' and edition, and customer SMS settings can be tested with a one-time code and saved in a
' transaction. Every method catches exceptions and shows them in a message box.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports QuotationTracker.clsDataStore

Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

#Region "procedures"

    ''' <summary>
    ''' Applies edition and license rules to the tab control and some fields. The edition cases run
    ''' first, then the rental rule, then hides that apply to every edition, so later steps override
    ''' earlier ones.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Any lg_Edition value not matched below leaves the designer's visibility settings in
            ' place for the edition step.
            Select Case lg_Edition
                Case enumQPLSEdition.Standard
                    'Report
                    utControlPanel.Tabs("Report").Visible = False
                    'SMS
                    utControlPanel.Tabs("SMS").Visible = False
                    'DMS
                    utControlPanel.Tabs("DMS").Visible = False
                    'FTP
                    utControlPanel.Tabs("FTP").Visible = False
                    'Year
                    utControlPanel.Tabs("Year").Visible = False
                    'Mail
                    utControlPanel.Tabs("Mail").Visible = False
                    'ReportTitle
                    utControlPanel.Tabs("ReportTitle").Visible = False
                    'Quotation
                    utControlPanel.Tabs("Quotation").Visible = False
                    'Others
                    utControlPanel.Tabs("Others").Visible = False
                ' Matches the numeric value 2. It hides the same tabs as Standard except Others,
                ' which stays as designed.
                Case 2
                    utControlPanel.Tabs("Report").Visible = False
                    'SMS
                    utControlPanel.Tabs("SMS").Visible = False
                    'DMS
                    utControlPanel.Tabs("DMS").Visible = False
                    'FTP
                    utControlPanel.Tabs("FTP").Visible = False
                    'Year
                    utControlPanel.Tabs("Year").Visible = False
                    'Mail
                    utControlPanel.Tabs("Mail").Visible = False
                    'ReportTitle
                    utControlPanel.Tabs("ReportTitle").Visible = False
                    'Quotation
                    utControlPanel.Tabs("Quotation").Visible = False
                Case enumQPLSEdition.QD
                    'SMS
                    utControlPanel.Tabs("SMS").Visible = False
                    'DMS
                    utControlPanel.Tabs("DMS").Visible = False
                    'FTP
                    utControlPanel.Tabs("FTP").Visible = False
                    'Year
                    utControlPanel.Tabs("Year").Visible = False
                    'Mail
                    utControlPanel.Tabs("Mail").Visible = False
                    'Quotation
                    utControlPanel.Tabs("Quotation").Visible = False
                ' This edition keeps Report and forces ReportTitle visible. It also hides the
                ' employee SMS and mail labels and every signature label and text box pair.
                Case enumQPLSEdition.QuotationTracker
                    'Year
                    utControlPanel.Tabs("Year").Visible = False
                    'DMS
                    utControlPanel.Tabs("DMS").Visible = False
                    'FTP
                    utControlPanel.Tabs("FTP").Visible = False
                    lblEmployeeSMS.Visible = False
                    lblEmpMail.Visible = False
                    'For Public
                    utControlPanel.Tabs("ReportTitle").Visible = True
                    'Quotation
                    utControlPanel.Tabs("Quotation").Visible = False


                    'mail signature 
                    lblCusMailSignature.Visible = False
                    txtCusMailSignature.Visible = False

                    lblCusSmsSignature.Visible = False
                    txtCusSmsSignature.Visible = False


                    lblEmpSMSsignature.Visible = False
                    txtEmpSMSsignature.Visible = False


                    lblEmpMailSignature.Visible = False
                    txtEmpMailSignature.Visible = False
                ' Hides the same signature fields as the case above. It then moves the four save
                ' buttons to fixed coordinates so they sit where the hidden fields were.
                Case enumQPLSEdition.QPAdvanced


                    'Year
                    utControlPanel.Tabs("Year").Visible = False

                    'Quotation
                    utControlPanel.Tabs("Quotation").Visible = False

                    'mail signature 
                    lblCusMailSignature.Visible = False
                    txtCusMailSignature.Visible = False

                    lblCusSmsSignature.Visible = False
                    txtCusSmsSignature.Visible = False


                    lblEmpSMSsignature.Visible = False
                    txtEmpSMSsignature.Visible = False


                    lblEmpMailSignature.Visible = False
                    txtEmpMailSignature.Visible = False


                    'button save 
                    btnEmpSave.Location = New Point(307, 270)
                    btnCusSave.Location = New Point(693, 270)

                    btnEmailEmpSave.Location = New Point(288, 312)
                    btnMailCusSave.Location = New Point(648, 312)
                ' Only makes Report visible; the unconditional hides below still apply to this
                ' edition.
                Case enumQPLSEdition.QPPRO
                    'Report
                    utControlPanel.Tabs("Report").Visible = True

            End Select

            ' A rental license hides Backup whatever the edition and forces ReportTitle visible,
            ' overriding the Standard, Case 2 and QD cases.
            If lg_LicenseType = enumLicType.Rental Then
                'Editon wise Tabs-Visible Settings.
                utControlPanel.Tabs("Backup").Visible = False
                utControlPanel.Tabs("DMS").Visible = False
                utControlPanel.Tabs("ReportTitle").Visible = True
            End If

            'Merged Quotation & Profroma

            utControlPanel.Tabs("SMS").Visible = False
            ' With the SMS line above, these hides run for every edition and license, so the SMS,
            ' DMS, FTP and Mail tabs never stay visible after this method, even where a case above
            ' left them shown.
            utControlPanel.Tabs("DMS").Visible = False
            utControlPanel.Tabs("FTP").Visible = False
            utControlPanel.Tabs("Mail").Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Placed after the Try block so the cursor is reset even when an exception was shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebuilds the title on every client resize. Maximizing the window in Load can raise this
    ''' event as well.
    ''' </summary>
    Private Sub frmCpNew_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Control Panel")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmCpNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clears the ObjFrmCpNew reference on every close path: Escape, the toolbar button, or
            ' the window's own close box.
            ObjFrmCpNew = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmCpNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim lp_Result As Long
        Try
            ' Key value 27 is Escape; any other key is ignored.
            If e.KeyValue = 27 Then
                lp_Result = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                ' 6 is the Yes result of MsgBox, so No leaves the form open.
                If lp_Result = 6 Then
                    Call wp_Close()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Close raises FormClosing, which already clears ObjFrmCpNew; the next line clears it
            ' again after Close returns.
            Me.Close()
            ObjFrmCpNew = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmCpNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clears the caption and maximizes the window before sizing. The sizes below are taken
            ' from the form's Width and Height at this point.
            Me.Icon = My.Resources.ST_Bg_Icon()
            Me.Text = ""
            Me.WindowState = Windows.Forms.FormWindowState.Maximized
            ' The Backup tab is selected here, before wp_SetControlEdition runs, and that method
            ' hides Backup for rental licenses.
            utControlPanel.Tabs("Backup").Selected = True
            Me.lblFinancialcurrentDate.Text = ""
            ' Leaves a 100 pixel margin in width and subtracts the toolbar height plus 200 in
            ' height; for example, a 1400 by 900 form with a 25 pixel toolbar gives a 1300 by 675
            ' tab control.
            utControlPanel.Width = Me.Width - 100
            utControlPanel.Height = Me.Height - tlStripControlPanel.Height - 200

            ugCPHeader.Width = Me.Width - 100

            lblCPCaption.Focus()
            ' Order matters: visibility and MaxLength are set after wp_Fill and before wp_Retrieve
            ' loads the saved values.
            Call wp_Fill()
            Call wp_SetControlEdition()
            Call wp_SetRemarkLength()
            Call wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Sets the note limits by edition: 250 for QD and QuotationTracker, 500 for QPAdvanced, 1000
    ''' for QPPRO. Other editions keep the designer's MaxLength.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        'Check the Edition Once again.
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumQPLSEdition.QD
                    Me.txtHeaderNote.MaxLength = 250
                    Me.txtThankYouNote.MaxLength = 250
                Case enumQPLSEdition.QuotationTracker
                    Me.txtHeaderNote.MaxLength = 250
                    Me.txtThankYouNote.MaxLength = 250
                Case enumQPLSEdition.QPAdvanced
                    Me.txtHeaderNote.MaxLength = 500
                    Me.txtThankYouNote.MaxLength = 500
                Case enumQPLSEdition.QPPRO
                    Me.txtHeaderNote.MaxLength = 1000
                    Me.txtThankYouNote.MaxLength = 1000
            End Select
            ' Builds the counter as current length over limit; 40 characters under a 250 limit
            ' shows "40/250". In Load this reads the text present before wp_Retrieve runs.
            Me.lblNotesCountHeader.Text = Me.txtHeaderNote.Text.Length & "/" & Me.txtHeaderNote.MaxLength
            Me.lblNotesCountThankYou.Text = Me.txtThankYouNote.Text.Length & "/" & Me.txtThankYouNote.MaxLength

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnBupPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBupPath.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim file_BackedUpDatabase As New FolderBrowserDialog()
            ' Starts the folder dialog at the current text, so the existing path is preselected.
            file_BackedUpDatabase.SelectedPath = Me.txtBupPath.Text
            file_BackedUpDatabase.ShowDialog()
            ' The dialog result is not checked. The box changes only when SelectedPath is not
            ' empty after the dialog closes.
            If file_BackedUpDatabase.SelectedPath <> "" Then
                Me.txtBupPath.Text = file_BackedUpDatabase.SelectedPath.ToString
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This procedure checks whether the Back up data base contains proper information from the QuotationTracker.
    ''' </summary>

    Private Sub wp_VerifyNotepadContent_Bup(ByVal FilePath As String)
        Dim myString As String = ""
        Dim strLine As String
        Dim inputFS As System.IO.StreamReader = Nothing
        Dim FilePath_String As String

        Try
            ' The marker file sits in a fixed subfolder; "D:\Bup" gives
            ' "D:\Bup\BkTemp\QuotationTracker.txt". A missing file throws, and the catch shows
            ' that exception's message.
            FilePath_String = FilePath + "\BkTemp\QuotationTracker.txt"
            inputFS = System.IO.File.OpenText(FilePath_String)
            strLine = inputFS.ReadLine
            ' Only an exact first line passes. An empty file returns Nothing from ReadLine, which
            ' fails this test and shows "File not found".
            If strLine = "QuotationTracker Backup" Then
                inputFS.Dispose()
            Else
                inputFS.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "QuotationTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            inputFS = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the typed backup folder exists and enables btnBupSave only on success, so a path
    ''' has to pass this check before it can be saved.
    ''' </summary>
    Private Sub btnBupVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBupVerify.Click
        Me.Cursor = Cursors.WaitCursor
        Dim bl_Status As Boolean
        Dim obj As clsApp.Data
        Dim sl_path As String
        Dim lp_Message As String
        Try
            sl_path = Me.txtBupPath.Text
            If System.IO.Directory.Exists(sl_path) Then
                obj = New clsApp.Data
                ' If Verify throws, the catch shows the error. No status message appears, and
                ' btnBupSave keeps its previous state.
                obj.Verify(sl_path)
                obj = Nothing
                bl_Status = True
                btnBupSave.Enabled = True
                lp_Message = " Backup Path ...  OK " & vbCrLf
            Else
                bl_Status = False
                btnBupSave.Enabled = False
                lp_Message = " Backup Path ...   Not OK" & vbCrLf
            End If
            If bl_Status = True Then
                MsgBox(lp_Message, MsgBoxStyle.Information, "QuotationTracker")
            Else
                MsgBox(lp_Message, MsgBoxStyle.Critical, "QuotationTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the backup path and the enabled flag to the SystemSettingsChild row whose sscID is
    ''' eSystemSettingsChild.Backup, as a single statement without a transaction.
    ''' </summary>
    Public Sub wp_Edit_Backup()
        Me.Cursor = Cursors.WaitCursor

        Dim lp_Path As String
        Dim bl_DailyBup As Boolean
        Dim sql As String

        Try

            ' With backup disabled the path box is emptied first, so an empty path is stored and
            ' the box stays empty on screen.
            If ChkEnableBup.Checked = False Then
                txtBupPath.Text = ""
            End If

            lp_Path = Me.txtBupPath.Text
            ' Anything other than Unchecked (0) counts as enabled, including Indeterminate.
            bl_DailyBup = Not Me.ChkEnableBup.CheckState = 0

            ' Single quotes are doubled for the SQL literal; a path "D:\Bup's" is written as
            ' 'D:\Bup''s'.
            sql = "" &
                  "UPDATE SystemSettingsChild SET " &
                    "sscText1 = '" & Replace(lp_Path, "'", "''") & "', " &
                    "sscYesNo1 = " & ClsValueParser.BooleanValue(bl_DailyBup) & "" &
                    " WHERE sscID = " & eSystemSettingsChild.Backup

            Access.UpdateStatement(sql)

            MsgBox("Backup Path saved!", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnBupSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBupSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Edit_Backup()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_selectReportFile()
        Me.Cursor = Cursors.WaitCursor
        Dim filenameinpath As String
        Dim filename As String

        Dim Imageopen As OpenFileDialog


        Dim Db_File As String

        Try
            Try
                Imageopen = New OpenFileDialog
                ' The pattern "*.RPT*" matches any extension that begins with RPT.
                Imageopen.Filter = "RPT files(*.RPT*)|*.RPT*"
                Imageopen.ShowDialog()
                ' A cancelled dialog leaves FileName empty, so nothing below runs.
                If Imageopen.FileName <> "" Then


                    filename = Imageopen.FileName.ToString
                    filenameinpath = IO.Path.GetFileName(Imageopen.FileName.ToString)
                    If lg_LicenseType = enumLicType.Rental Or lg_Edition = enumQPLSEdition.QPPRO Or lg_Edition = enumQPLSEdition.QPAdvanced Then
                    Else
                        'Database ---------------------------------------------------
                        Db_File = wf_ReadINI_DBPath()
                        Db_File = Db_File.ToLower
                        Db_File = Db_File.Replace("\db\quotationtracker.mdb", "\rpt")

                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the file named in txtReportPath into a report folder and overwrites any file with the
    ''' same name. Only the file name of the source is kept.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer()
        Dim filenameinpath As String
        Dim ss_ReportPath As String
        Try
            filenameinpath = IO.Path.GetFileName(Me.txtReportPath.Text)
            'check the edition here or if from rental 
            If lg_LicenseType = enumLicType.Rental Or lg_Edition = enumQPLSEdition.QPAdvanced Or lg_Edition = enumQPLSEdition.QPPRO Then
                ' Rental licenses and the QPAdvanced and QPPRO editions use the rpt folder under
                ' the application path; "Quote.rpt" goes to sl_ApplicationPath & "\rpt\Quote.rpt".
                ss_ReportPath = sl_ApplicationPath + "\rpt"


            Else
                'Database ---------------------------------------------------
                Dim ss_AppPath As Object
                ' Lowercased first because Replace compares case-sensitively by default.
                ' "C:\App\Db\QuotationTracker.mdb" becomes "c:\app\db\quotationtracker.mdb" and
                ' then "c:\app\rpt". A path without that exact ending is left unchanged by
                ' Replace.
                ss_AppPath = LCase(wf_ReadINI_DBPath())
                'Path : C:\Program Files\QuotationTracker\Db\quotationtracker.mdb
                ss_ReportPath = Replace(ss_AppPath, "\db\quotationtracker.mdb", "\rpt")

            End If

            ' The third argument allows overwriting an existing report of the same name.
            IO.File.Copy(Me.txtReportPath.Text, ss_ReportPath + "\" + filenameinpath, True)
            ' Cleared only after a successful copy. On failure the path and the save button stay
            ' as they were, so the user can retry.
            Me.txtReportPath.Text = ""
            Me.btnSaveReport.Enabled = False
            MsgBox("Report replaced successfully", MsgBoxStyle.Information, "QuotationTracker")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This function sends an OTP to a mobile number through the customer SMS settings and returns True only if the user enters the same OTP.
    ''' </summary>
    Private Function wf_Verify_SMS_Customer() As Boolean

        Dim obj_SMS As clsApp.Utility.SMS

        Dim _mobile, _msg As String
        Dim _url, _username, _password, _sendername As String


        Dim lp_OTP As clsApp.OTP
        Dim lp_OTP_number As String
        Dim lp_OTP_User As String


        Try
            ' Uses the values currently in the text boxes, not the stored settings, so changes can
            ' be tested before they are saved.
            _url = txtCusURL.Text
            _username = txtCusUsername.Text
            _password = txtCusPassword.Text
            _sendername = txtCusSendername.Text


            Try
                ' The sender name is not required here; only the URL, user name and password must
                ' be filled.
                If _url = "" Or _username = "" Or _password = "" Then
                    MsgBox("SMS settings are not configured." & vbCrLf &
                           "Please contact your System Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                    Return False
                End If

                lp_OTP = New clsApp.OTP
                ' The value passed to GetOTP_Number is 4.
                lp_OTP_number = lp_OTP.GetOTP_Number(4)
                lp_OTP = Nothing

                _msg = "SMS setting OTP is " & lp_OTP_number & vbCrLf & vbCrLf & "Powered by QuotationTracker" & vbCrLf & "GALBETIA.com"
                _mobile = InputBox("Please enter valid mobile number.", "Enter Mobile No.")
                ' An empty or cancelled mobile entry skips sending and reaches the end of the
                ' function, which returns False with no message.
                If _mobile <> "" Then
                    obj_SMS = New clsApp.Utility.SMS
                    obj_SMS.SendSMS(_url, _username, _password, _sendername, _mobile, _msg)
                    obj_SMS = Nothing

                    lp_OTP_User = ""
                    lp_OTP_User = InputBox("Please enter the OTP" & vbCrLf & "OTP has been sms to mobile number: " & _mobile)
                    ' Cancelling the OTP prompt returns an empty string, which counts as a failure
                    ' with no message.
                    If lp_OTP_User = "" Then
                        Return False
                    End If
                    ' The two codes are compared as exact strings, so extra spaces typed by the
                    ' user make the check fail.
                    If lp_OTP_number = lp_OTP_User Then
                        Return True
                    Else
                        MsgBox("Invalid OTP", MsgBoxStyle.Critical, "QuotationTracker")
                        Return False
                    End If
                End If
            Catch ex As Exception
                'WebServices Failed
                MsgBox("SMS sending failed." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
                ' Send failures are caught here and return False. The outer catch handles the
                ' rest, and its path also returns the default False.
                Return False
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Function

    ''' <summary>
    ''' Writes the customer SMS settings to the SystemSettingsChild row whose sscID is
    ''' eSystemSettingsChild.SMS_Customer, inside a transaction from Access.Transaction.
    ''' </summary>
    Private Sub wp_Save_SMS_Customer()
        Dim bl_SmsEnabled As Boolean
        Dim _password, sql, _sendername, _signature, _url, _username As String
        Dim lp_Transaction As New Access.Transaction

        Try
            ' Turning SMS off empties every customer SMS field before saving, so blank values are
            ' stored and shown.
            If chkCusSms.Checked = False Then
                txtCusURL.Text = ""
                txtCusUsername.Text = ""
                txtCusPassword.Text = ""
                txtCusSendername.Text = ""
                txtCusSmsSignature.Text = ""
            End If

            ' As with backup, any CheckState other than Unchecked counts as enabled.
            bl_SmsEnabled = Not Me.chkCusSms.CheckState = 0
            _url = txtCusURL.Text
            _username = txtCusUsername.Text
            ' The password is passed through ClsEncryptDecrypt.Encrypt first, and its quotes are
            ' doubled after that, so the stored text is the Encrypt output.
            _password = ClsEncryptDecrypt.Encrypt(txtCusPassword.Text)
            _sendername = txtCusSendername.Text
            _signature = txtCusSmsSignature.Text

            lp_Transaction.BeginTransaction()

            ' Column mapping: sscText1 is the URL, sscText2 the user name, sscText3 the password,
            ' sscText4 the sender name, sscText5 the signature and sscYesNo1 the enabled flag.
            sql = "UPDATE SystemSettingsChild  SET sscText1 = '" & Replace(_url, "'", "''") & "',sscText2 = '" & Replace(_username, "'", "''") & "'," &
                  " sscText3 = '" & Replace(_password, "'", "''") & "',sscText4 = '" & Replace(_sendername, "'", "''") & "'," &
                  " sscText5 = '" & Replace(_signature, "'", "''") & "'," &
                  " sscYesNo1 = " & ClsValueParser.BooleanValue(bl_SmsEnabled) & " " &
                  " WHERE sscID = " & eSystemSettingsChild.SMS_Customer

            lp_Transaction.UpdateStatement(sql)
            lp_Transaction.CommitTransaction()

            MsgBox("Customer SMS settings saved!", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#End Region


End Class
