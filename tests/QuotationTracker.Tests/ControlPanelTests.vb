' The Control Panel (frmCpNew) and the services behind it (clsApp, clsControlPanel), the mail/SMS/WhatsApp
' dialogs, the database-creation screen and the first-run wizard.
Imports System.IO

''' <summary>
''' Every test logs in or opens the Control Panel through the menu, drives the form's controls by
''' name, and checks both the message boxes collected by Ui.Run and the values stored in the
''' SystemSettingsChild rows the settings are saved to.
''' </summary>
Public Class ControlPanelTests

    ''' <summary>
    ''' Returns the form the menu click stored in ObjectForm.ObjFrmCpNew. Every test that calls it
    ''' closes that form again at its end.
    ''' </summary>
    Private Shared Function OpenControlPanel() As frmCpNew
        Session.Login()
        ' Closing a surviving instance first means the form asserted below is the one this menu
        ' click opened, not one left over from an earlier test.
        If ObjectForm.ObjFrmCpNew IsNot Nothing AndAlso Not ObjectForm.ObjFrmCpNew.IsDisposed Then ObjectForm.ObjFrmCpNew.Close()
        ' Ui.Run performs the action and answers each dialog it raises with OK. The strings it
        ' returns are matched against "caption|text" messages throughout this class.
        Ui.Run(Sub() ClickMenu("mnuControlPanel"), DialogResult.OK)
        Assert.NotNull(ObjectForm.ObjFrmCpNew)
        Return ObjectForm.ObjFrmCpNew
    End Function

    Private Shared Function TempFolder() As String
        ' The "N" format gives 32 hex digits with no hyphens, so every call yields a new empty
        ' folder and repeated runs never share one.
        Dim ls_Dir = Path.Combine(Path.GetTempPath(), "qt_cp_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ls_Dir)
        Return ls_Dir
    End Function

    <Fact>
    Public Sub BackupFolder_IsVerifiedThenSaved()
        Dim lo_Cp = OpenControlPanel()
        Dim ls_Dir = TempFolder()
        Ctl(Of CheckBox)(lo_Cp, "ChkEnableBup").Checked = True
        Ctl(Of TextBox)(lo_Cp, "txtBupPath").Text = ls_Dir
        Assert.Contains("QuotationTracker| Backup Path ...  OK " & vbCrLf, Ui.Run(Sub() Press(lo_Cp, "btnBupVerify"), DialogResult.OK))
        ' After verifying, no BkTemp folder may be left in the chosen folder.
        Assert.False(Directory.Exists(Path.Combine(ls_Dir, "BkTemp")))
        Assert.Contains("QuotationTracker|Backup Path saved!", Ui.Run(Sub() Press(lo_Cp, "btnBupSave"), DialogResult.OK))
        Assert.Equal(ls_Dir, CStr(Setting(5, "sscText1")))
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub BackupFolder_ThatDoesNotExist_IsRefused()
        Dim lo_Cp = OpenControlPanel()
        Ctl(Of TextBox)(lo_Cp, "txtBupPath").Text = "/nonexistent/" & Guid.NewGuid().ToString("N")
        Assert.Contains("QuotationTracker| Backup Path ...   Not OK" & vbCrLf, Ui.Run(Sub() Press(lo_Cp, "btnBupVerify"), DialogResult.OK))
        Assert.False(Ctl(Of Button)(lo_Cp, "btnBupSave").Enabled)
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub FinancialYear_IsVerifiedThenSaved()
        Dim lo_Cp = OpenControlPanel()
        Ctl(Of CheckBox)(lo_Cp, "chkFinYear").Checked = True
        Dim lo_Date = Ctl(Of ComboBox)(lo_Cp, "cboDate"), lo_Month = Ctl(Of ComboBox)(lo_Cp, "cboMonth")
        lo_Date.SelectedIndex = 0
        lo_Month.SelectedIndex = 3
        Assert.Contains("QuotationTracker|Financial Year ...  OK ", Ui.Run(Sub() Press(lo_Cp, "btnVerifyYear"), DialogResult.OK))
        Dim lo_Saved = Ui.Run(Sub() Press(lo_Cp, "btnYearSave"), DialogResult.OK)
        ' Only the beginning of the saved message is matched.
        Assert.Contains(lo_Saved, Function(m) m.StartsWith("QuotationTracker|Financial Year details saved"))
        ' The stored day is the day combo's text and the stored month is the month combo's
        ' SelectedValue. The start of the current financial year must fall in that month.
        Assert.Equal(CLng(lo_Date.Text), CLng(Setting(10, "sscNumber1")))
        Assert.Equal(CLng(lo_Month.SelectedValue), CLng(Setting(10, "sscNumber2")))
        Dim ldt_From, ldt_To As Date
        Dim lo_Year As New clsApp.DatePeriod.FinancialYear
        Assert.True(lo_Year.IsEnable)
        lo_Year.Current(ldt_From, ldt_To)
        Assert.Equal(CInt(lo_Month.SelectedValue), ldt_From.Month)
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub ReportTitle_IsSaved_AndAQuoteIsRefused()
        Dim lo_Cp = OpenControlPanel()
        Dim ls_Name = "Firm " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Ctl(Of TextBox)(lo_Cp, "txtName").Text = "O'Brien"
        Assert.Empty(Ui.Run(Sub() Press(lo_Cp, "btnSaveTitle"), DialogResult.OK))
        Assert.Equal("Single quote character is not permitted", Ctl(Of ErrorProvider)(lo_Cp, "epControlPanel").GetError(Ctl(Of TextBox)(lo_Cp, "txtName")))
        Ctl(Of TextBox)(lo_Cp, "txtName").Text = ls_Name
        Assert.Contains("QuotationTracker|Report Title saved!", Ui.Run(Sub() Press(lo_Cp, "btnSaveTitle"), DialogResult.OK))
        Assert.Equal(ls_Name, CStr(Setting(11, "sscText1")))
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub QuotationReport_WithAValidName_IsCopiedIntoTheRptFolder()
        Dim lo_Cp = OpenControlPanel()
        Dim ls_File = Path.Combine(TempFolder(), "QT_Std_Quote_SQL.rpt")
        Dim ls_Copy = Path.Combine(modConnection.sl_ApplicationPath, "rpt", "QT_Std_Quote_SQL.rpt")
        File.WriteAllText(ls_File, "report")
        Ctl(Of TextBox)(lo_Cp, "txtReportPath").Text = ls_File
        Try
            Assert.Contains("QuotationTracker|Report path Ok", Ui.Run(Sub() Press(lo_Cp, "btnVerifyReport"), DialogResult.OK))
            Assert.Contains("QuotationTracker|Report replaced successfully", Ui.Run(Sub() Press(lo_Cp, "btnSaveReport"), DialogResult.OK))
            Assert.Equal("report", File.ReadAllText(ls_Copy))
        Finally
            ' Finally removes the copy so the application folder is left as it was. It also closes
            ' the form when an assertion fails.
            File.Delete(ls_Copy)
            lo_Cp.Close()
        End Try
    End Sub

    <Fact>
    Public Sub QuotationNotes_AreSaved()
        Dim lo_Cp = OpenControlPanel()
        Dim ls_Note = "Thanks " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Ctl(Of TextBox)(lo_Cp, "txtThankYouNote").Text = ls_Note
        Assert.Contains("QuotationTracker|Quotation Saved!", Ui.Run(Sub() Press(lo_Cp, "btnQuotationThankyouNote"), DialogResult.OK))
        ' A new clsControlPanel.Quotation reads the note back, so the check covers the stored
        ' value rather than the text box.
        Assert.Equal(ls_Note, New clsControlPanel.Quotation().pThankYouNote)
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub EmployeeMail_SendsAOneTimeCodeToTheLocalServer_ThenSaves()
        Dim lo_Cp = OpenControlPanel()
        Using lo_Smtp As New SmtpSink
            Ctl(Of CheckBox)(lo_Cp, "chkEmpMail").Checked = True
            Ctl(Of TextBox)(lo_Cp, "txtEmpName").Text = "Office"
            Ctl(Of TextBox)(lo_Cp, "txtEmpEmail").Text = "office@qt.localhost"
            Ctl(Of TextBox)(lo_Cp, "txtEmpHostName").Text = "localhost"
            Ctl(Of TextBox)(lo_Cp, "txtEmpSMTP").Text = lo_Smtp.Port.ToString()
            Ctl(Of TextBox)(lo_Cp, "txtEmpPasswd").Text = "secret"
            ' Answers feeds the two prompts in order: first the address the code goes to, then the
            ' code that Otp takes out of the last captured mail.
            Dim lo_Messages = Ui.Run(Sub() Press(lo_Cp, "btnEmailEmpSave"), DialogResult.OK,
                                     Answers(Function() "boss@localhost", Function() Otp(lo_Smtp.Messages.Last())))
            ' Exactly one mail arrives, so one save sent one code.
            Assert.Single(lo_Smtp.Messages)
            Assert.Contains(lo_Messages, Function(m) m.StartsWith("QuotationTracker|Employee Mail settings saved"))
            ' The port lands in settings row 9, column sscNumber1. The password is stored
            ' encrypted and only matches after ClsEncryptDecrypt.Decrypt.
            Assert.Equal(CLng(lo_Smtp.Port), CLng(Setting(9, "sscNumber1")))
            Assert.Equal("secret", ClsEncryptDecrypt.Decrypt(CStr(Setting(9, "sscText4"))))
            ' A wrong code is refused and nothing new is stored.
            Ctl(Of TextBox)(lo_Cp, "txtEmpHostName").Text = "127.0.0.1"
            ' A changed host with a wrong code must be refused, and the stored host stays
            ' "localhost".
            Assert.Contains("QuotationTracker|Invalid OTP", Ui.Run(Sub() Press(lo_Cp, "btnEmailEmpSave"), DialogResult.OK,
                                                                 Answers(Function() "boss@localhost", Function() "0000x")))
            Assert.Equal("localhost", CStr(Setting(9, "sscText3")))
        End Using
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub EmployeeSms_SendsAOneTimeCodeThroughTheLocalGateway_ThenSaves()
        Dim lo_Cp = OpenControlPanel()
        Using lo_Http As New HttpSink
            Ctl(Of CheckBox)(lo_Cp, "chkEmpSms").Checked = True
            ' In the URL template, @un@, @pwd@ and @sID@ are filled from the user name, password
            ' and sender name, and @mno@ from the prompted mobile, as the request asserted below
            ' shows.
            Ctl(Of TextBox)(lo_Cp, "txtEmpURL").Text = "http://localhost:" & lo_Http.Port & "/send?user=@un@&pass=@pwd@&sender=@sID@&to=@mno@&text=@msg@"
            Ctl(Of TextBox)(lo_Cp, "txtEmpUserName").Text = "smsuser"
            Ctl(Of TextBox)(lo_Cp, "txtEmpPwd").Text = "smspass"
            Ctl(Of TextBox)(lo_Cp, "txtEmpSenderName").Text = "QTRACK"
            Dim lo_Messages = Ui.Run(Sub() Press(lo_Cp, "btnEmpSave"), DialogResult.OK,
                                     Answers(Function() "9990001111", Function() Otp(lo_Http.Requests.Last())))
            Assert.Single(lo_Http.Requests)
            Assert.Contains("user=smsuser&pass=smspass&sender=QTRACK&to=9990001111", lo_Http.Requests(0))
            Assert.Contains("QuotationTracker|Employee SMS settings saved!", lo_Messages)
            ' The enabled flag is stored in settings row 7, column sscYesNo1.
            Assert.True(CBool(Setting(7, "sscYesNo1")))
        End Using
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub AttachmentServer_IsVerifiedAgainstTheLocalFtpServer_ThenSaved()
        Dim lo_Cp = OpenControlPanel()
        Using lo_Ftp As New FtpServer
            Directory.CreateDirectory(Path.Combine(lo_Ftp.Folder, "QT_DMS"))
            Ctl(Of CheckBox)(lo_Cp, "chkAttachS").Checked = True
            Ctl(Of TextBox)(lo_Cp, "txtFTPUrl").Text = "ftp://localhost:" & lo_Ftp.Port
            Ctl(Of TextBox)(lo_Cp, "txtFTPUserID").Text = "qtftp"
            Ctl(Of TextBox)(lo_Cp, "txtFTPPass").Text = "secret"
            Ctl(Of TextBox)(lo_Cp, "txtMaxFileSize_FTP").Text = "4"
            ' The check's local copy goes to C:\temp\QT_DMS (read back as C:\Temp): here below a scratch working folder that
            ' holds no other spelling of it.
            Dim ls_Cwd = Environment.CurrentDirectory
            ' The working directory belongs to the whole process, so Finally restores it whether
            ' or not the verify passes.
            Environment.CurrentDirectory = TempFolder()
            Try
                Assert.Contains("QuotationTracker|Attachment(S) Path ... OK", Ui.Run(Sub() Press(lo_Cp, "btnFTPVerify"), DialogResult.OK))
            Finally
                Environment.CurrentDirectory = ls_Cwd
            End Try
            ' The check file went up to QT_DMS/DMSTemp and was removed again with its folder.
            Assert.Contains(lo_Ftp.Log, Function(l) l.Contains("STOR ") AndAlso l.Contains("QT_DMS/DMSTemp/QT.txt completed=1"))
            ' An empty QT_DMS shows that the DMSTemp folder went too, not only the file.
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(lo_Ftp.Folder, "QT_DMS")))
            Assert.Contains("QuotationTracker|Attachment(S) settings saved!", Ui.Run(Sub() Press(lo_Cp, "btnFTPSave"), DialogResult.OK))
            ' A new clsControlPanel.AttachmentS reads the saved values back. The size 4 comes back
            ' as a Long.
            Dim lo_Saved As New clsControlPanel.AttachmentS
            Assert.Equal("ftp://localhost:" & lo_Ftp.Port, lo_Saved.pURL)
            Assert.Equal("secret", lo_Saved.pPassword)
            Assert.Equal(4L, lo_Saved.pFileSize)
        End Using
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub AttachmentServer_ScreenUpload_MakesTheMissingTempFolderFirst()
        Dim lo_Cp = OpenControlPanel()
        Using lo_Ftp As New FtpServer
            Directory.CreateDirectory(Path.Combine(lo_Ftp.Folder, "QT_DMS")) ' no DMSTemp yet
            Ctl(Of TextBox)(lo_Cp, "txtFTPUrl").Text = "ftp://localhost:" & lo_Ftp.Port
            Ctl(Of TextBox)(lo_Cp, "txtFTPUserID").Text = "qtftp"
            Ctl(Of TextBox)(lo_Cp, "txtFTPPass").Text = "secret"
            ' The screen's own upload of its check file C:\temp\QT_DMS\QT.txt, here below a scratch working folder.
            Dim ls_Cwd = Environment.CurrentDirectory
            Environment.CurrentDirectory = TempFolder()
            Try
                ' CreateDirectory returns a DirectoryInfo, and its FullName is the folder the
                ' check file "ST DMS" is written into.
                File.WriteAllText(Directory.CreateDirectory(Path.Combine("C:", "temp", "QT_DMS")).FullName & "/QT.txt", "ST DMS")
                ' Invoke reaches the private method by name and passes only the file name.
                Ui.Run(Sub() Invoke(lo_Cp, "wp_Upload_File_On_FTP", "QT.txt"), DialogResult.OK)
            Finally
                Environment.CurrentDirectory = ls_Cwd
            End Try
            Assert.True(File.Exists(Path.Combine(lo_Ftp.Folder, "QT_DMS", "DMSTemp", "QT.txt")))
        End Using
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub DiskUsed_IsStored_WhereTheDecimalSeparatorIsAComma()
        Session.Login()
        ' One more file in each attachment table brings its total to n*1000 + 500, stored as n.5 (what exit does).
        Dim lf_AddHalf = Function(ps_Table As String, ps_Size As String) As Double()
                             ' Worked example: a SUM of 3200 gives 3200 Mod 1000 = 200, so 1300 is
                             ' inserted, the total becomes 4500 and 4.5 is expected. An empty
                             ' table sums to NULL, read as 0, so 1500 is inserted and 1.5 is
                             ' expected.
                             Dim lo_Sum = clsDataStore.Access.GetSingleValue("SELECT SUM(" & ps_Size & ") FROM " & ps_Table)
                             Dim ld_Sum = If(IsDBNull(lo_Sum), 0.0, CDbl(lo_Sum))
                             ' The new row's key is returned with the expected figure so Finally
                             ' can delete the row. Both travel in one Double array, and the key is
                             ' turned back with CLng.
                             Dim ll_Key As Long = clsDataStore.Access.InsertStatement("INSERT INTO " & ps_Table & " (" & ps_Size & ", enqID) VALUES (@size, 0)",
                                                                                     {New SqlClient.SqlParameter("@size", 1500 - ld_Sum Mod 1000)})
                             Return {ll_Key, Math.Round((ld_Sum + 1500 - ld_Sum Mod 1000) / 1000, 2)}
                         End Function
        Dim ld_Local = lf_AddHalf("EnquiryAttachment", "eaFileSize")
        Dim ld_Ftp = lf_AddHalf("EnquiryFTP", "efFileSize")
        Dim lo_Culture = Threading.Thread.CurrentThread.CurrentCulture
        ' In de-DE, 4.5 is written "4,5". The thread culture is switched so both updates run where
        ' the decimal separator is a comma, and Finally puts the culture back.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Empty(Ui.Run(Sub()
                                    ' Each attachment class's wp_Update_DiskUsed must run without
                                    ' a message box.
                                    Call New clsControlPanel.Attachment().wp_Update_DiskUsed()
                                    Call New clsControlPanel.AttachmentS().wp_Update_DiskUsed()
                                End Sub, DialogResult.OK))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = lo_Culture
            clsDataStore.Access.UpdateStatement("DELETE FROM EnquiryAttachment WHERE eaID = " & CLng(ld_Local(0)))
            clsDataStore.Access.UpdateStatement("DELETE FROM EnquiryFTP WHERE efID = " & CLng(ld_Ftp(0)))
        End Try
        ' The local attachment total lands in settings row 2 and the FTP total in row 3, both in
        ' column sscNumber3.
        Assert.Equal(ld_Local(1), CDbl(Setting(2, "sscNumber3")))
        Assert.Equal(ld_Ftp(1), CDbl(Setting(3, "sscNumber3")))
    End Sub

    <Fact>
    Public Sub SystemCheck_ListsTheDatabaseAsOK()
        Dim lo_Cp = OpenControlPanel()
        Ui.Run(Sub() Press(lo_Cp, "btnSystemCheck"), DialogResult.OK)
        Dim lo_Check = Application.OpenForms.OfType(Of frmSystemCheck)().Single()
        Dim lo_List = Ctl(Of ListView)(lo_Check, "lvwCheck")
        Assert.Equal("OK", lo_List.Items(0).SubItems(1).Text)
        lo_Check.Close()
        lo_Cp.Close()
    End Sub

    <Fact>
    Public Sub DataBackup_FromTheMenu_WritesTheBackupFile_AndRestoreIsRefused()
        Session.Login()
        Dim ls_Dir = TempFolder()
        ' The backup folder is written straight into settings row 5, column sscText1, and the
        ' edition is set to SQLEnterprise. lg_Edition is shared state, so Finally puts it back.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @p WHERE sscID = 5", {New SqlClient.SqlParameter("@p", ls_Dir)})
        Dim ll_Edition = lg_Edition
        lg_Edition = GALBETIA_PRODUCT.Edition.SQLEnterprise
        Try
            Dim lo_Messages = Ui.Run(Sub() ClickMenu("mnuDataBackup"), DialogResult.OK)
            Assert.Contains(lo_Messages, Function(m) m.StartsWith("QuotationTracker|Backup Completed."))
            ' Exactly one .bak file must exist anywhere below the folder. Restore then answers
            ' that the option is not available.
            Assert.Single(Directory.GetFiles(ls_Dir, "*.bak", SearchOption.AllDirectories))
            lo_Messages = Ui.Run(Sub() ClickMenu("mnuDataRestore"), DialogResult.OK)
            Assert.Contains(lo_Messages, Function(m) m.StartsWith("QuotationTracker|Restore option is not available"))
        Finally
            lg_Edition = ll_Edition
        End Try
    End Sub

    <Fact>
    Public Sub DataBackup_WithoutAFolder_IsRefused()
        Session.Login()
        ' An empty path in row 5 must stop the backup with the message to contact the
        ' administrator.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = '' WHERE sscID = 5")
        Assert.Contains("QuotationTracker|Backup path not set." & vbNewLine & "Kindly Contact Administrator.", Ui.Run(Sub() ClickMenu("mnuDataBackup"), DialogResult.OK))
    End Sub

    <Fact>
    Public Sub EmailDialog_SendsThroughTheEmployeeMailSettings()
        Session.Login()
        Using lo_Smtp As New SmtpSink
            ' Row 9 points at the sink, with an empty stored password and sending switched on. The
            ' dialog opens as the "Employee" caller.
            clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText2 = 'office@localhost', sscText3 = 'localhost', sscNumber1 = @port, sscText4 = '', sscYesNo1 = @on WHERE sscID = 9",
                                                {New SqlClient.SqlParameter("@port", lo_Smtp.Port), New SqlClient.SqlParameter("@on", True)})
            Dim lo_Mail As New frmEmail With {.EmailName = "Boss", .MailID = "boss@localhost", .Subject = "Contact details for Lead",
                                              .Message = "Lead " & Guid.NewGuid().ToString("N"), .p_CallingFrm = "Employee", .pCanSendMail = True}
            lo_Mail.Show()
            Ctl(Of TextBox)(lo_Mail, "txtNote").Text = "Call back"
            Assert.Contains("QuotationTracker|Email sent successfully", Ui.Run(Sub() Click(lo_Mail, "tsbMailMe"), DialogResult.OK))
            ' The note typed into the dialog must reach the single mail as "Note: Call back".
            Assert.Contains("Note: Call back", lo_Smtp.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub CustomerMail_WithAnAttachment_LeavesTheFileFree()
        Session.Login()
        Dim ls_File = Path.Combine(TempFolder(), "offer.txt")
        File.WriteAllText(ls_File, "offer")
        Using lo_Smtp As New SmtpSink
            ' Row 8 is pointed at the sink the same way, and the customer mail carries the file as
            ' an attachment whose name must appear in the mail.
            clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText2 = 'sales@localhost', sscText3 = 'localhost', sscNumber1 = @port, sscText4 = '', sscYesNo1 = @on WHERE sscID = 8",
                                                {New SqlClient.SqlParameter("@port", lo_Smtp.Port), New SqlClient.SqlParameter("@on", True)})
            Dim lo_Mail As New clsApp.Utility.Mail.Customer
            Assert.Empty(Ui.Run(Sub() lo_Mail.SendMail("buyer@localhost", "Offer", "Attached", False, ls_File), DialogResult.OK))
            Assert.Contains("offer.txt", lo_Smtp.Messages.Single())
        End Using
        ' Opening the file with FileShare.None throws if any handle to it is still open, so this
        ' empty Using block shows that sending released the attachment.
        Using lo_Stream As New FileStream(ls_File, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        End Using
    End Sub

    <Fact>
    Public Sub EmailDialog_WithoutAnAddress_IsRefused()
        Session.Login()
        ' With no address and pCanSendMail False, pressing the mail button must show the message
        ' asking for the Email Id.
        Dim lo_Mail As New frmEmail With {.EmailName = "Boss", .MailID = "", .Subject = "S", .Message = "M", .p_CallingFrm = "Employee", .pCanSendMail = False}
        lo_Mail.Show()
        Assert.Contains("QuotationTracker|Email Cannot be Sent." & vbNewLine & "Please set the Email Id.", Ui.Run(Sub() Click(lo_Mail, "tsbMailMe"), DialogResult.OK))
        lo_Mail.Close()
    End Sub

    ''' <summary>Points the customer SMS settings (sscID 6, signed "Sales") at the local gateway, and turns them on.</summary>
    Private Shared Sub UseCustomerGateway(ByVal po_Http As HttpSink)
        ' The template has only @mno@ and @msg@ placeholders, so each request carries just the to
        ' and text values.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @url, sscText2 = 'u', sscText3 = '', sscText4 = 'S', sscText5 = 'Sales', sscYesNo1 = @on WHERE sscID = 6",
                                            {New SqlClient.SqlParameter("@url", "http://localhost:" & po_Http.Port & "/sms?to=@mno@&text=@msg@"), New SqlClient.SqlParameter("@on", True)})
    End Sub

    <Fact>
    Public Sub SmsDialog_SendsThroughTheCustomerGateway()
        Session.Login()
        Using lo_Http As New HttpSink
            UseCustomerGateway(lo_Http)
            Dim lo_Sms As New frmSMS With {.SMSName = "Customer", .SMSMobile = "9990002222", .SMSMessage = "Thank you", .p_CallingFrm = "Customer", .pCanSendSMS = True}
            lo_Sms.Show()
            Assert.Contains("QuotationTracker|SMS sent successfully", Ui.Run(Sub() Click(lo_Sms, "tsbSendSMS"), DialogResult.OK))
            ' The single request must carry the mobile and the message as to and text.
            Assert.Contains("to=9990002222&text=Thank you", lo_Http.Requests.Single())
        End Using
    End Sub

    <Fact>
    Public Sub NewLead_SmsToTheCustomer_ReachesTheGatewayWhole()
        Session.Login()
        Using lo_Http As New HttpSink
            UseCustomerGateway(lo_Http)
            Dim lo_Form = LeadsTests.OpenLeads("Organization", 5)
            Dim ls_Name = "SmsLead " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Ctl(Of TextBox)(lo_Form, "txtName").Text = ls_Name
            Ctl(Of TextBox)(lo_Form, "txtMobileNo").Text = "9990003333"
            Ctl(Of ComboBox)(lo_Form, "cboTeam").SelectedValue = 0L
            ' Assigning SelectedValue in code does not raise SelectionChangeCommitted, so the
            ' handler is called by hand with the combo as sender.
            Invoke(lo_Form, "cboTeam_SelectionChangeCommitted", Ctl(Of ComboBox)(lo_Form, "cboTeam"), EventArgs.Empty)
            Ctl(Of ComboBox)(lo_Form, "cboEmpAssignedTo").SelectedValue = 1L
            Ctl(Of CheckBox)(lo_Form, "chkCusSMS").Checked = True
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            lo_Form.Close()
            ' The lead's ID is found by its unique name. It appears in the message as the
            ' reference number.
            Dim ll_ID = CLng(clsDataStore.Access.GetSingleValue("SELECT enqID FROM Enquiry WHERE enqName = @n", {New SqlClient.SqlParameter("@n", ls_Name)}))
            ' The message must end with "Sales", the signature set in row 6.
            Assert.Equal("Thanks for your interest in our products & services." & vbNewLine & vbNewLine & "Your Reference No. is " & ll_ID & "." &
                         vbNewLine & vbNewLine & "We will attend you shortly." & vbNewLine & "Sales", lo_Http.Queries.Single()("text"))
        End Using
    End Sub

    <Fact>
    Public Sub SmsAndWhatsApp_WithoutAMobile_AreRefused()
        Session.Login()
        Dim lo_Sms As New frmSMS With {.SMSName = "C", .SMSMobile = "", .SMSMessage = "M", .p_CallingFrm = "Customer", .pCanSendSMS = False}
        lo_Sms.Show()
        ' An empty mobile must refuse the SMS with the message asking for the Mobile No. The
        ' WhatsApp refusal is matched by its opening sentence only.
        Assert.Contains("QuotationTracker|SMS Cannot be Sent." & vbNewLine & "Please set the Mobile No.", Ui.Run(Sub() Click(lo_Sms, "tsbSendSMS"), DialogResult.OK))
        lo_Sms.Close()
        Dim lo_Wa As New frmWhatsApp With {.WhatsAppName = "C", .WhatsAppMobile = "", .WhatsAppMessage = "M", .p_CallingFrm = "Customer", .pCanSendSMS = False}
        lo_Wa.Show()
        Dim lo_Messages = Ui.Run(Sub() Click(lo_Wa, "tsbSendWhatsApp"), DialogResult.OK)
        Assert.Contains(lo_Messages, Function(m) m.StartsWith("QuotationTracker|WhatsApp Message Cannot be Sent."))
        lo_Wa.Close()
    End Sub

    <Fact>
    Public Sub CreateDatabase_VerifiesTheConnection_AndRefusesEmptyOrWrongSettings()
        Dim lo_Db As New frmCreateDatabase
        lo_Db.Show()
        Ctl(Of TextBox)(lo_Db, "txtServer").Text = wf_ReadINI_SQLServer()
        Ctl(Of TextBox)(lo_Db, "txtdbname").Text = wf_ReadINI_SQLDBName()
        Ctl(Of TextBox)(lo_Db, "txtuserid").Text = wf_ReadINI_SQLUserID()
        Ctl(Of TextBox)(lo_Db, "txtpwd").Text = wf_ReadINI_SQLPassword()
        Assert.Contains("QuotationTracker| SQL Connection ...  OK " & vbCrLf, Ui.Run(Sub() Click(lo_Db, "btnVerify"), DialogResult.OK))
        Assert.True(Ctl(Of Button)(lo_Db, "btnCreateDatabase").Enabled)
        Ctl(Of TextBox)(lo_Db, "txtdbname").Text = "qt_missing_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.Contains("QuotationTracker| SQL Connection ...   Not OK" & vbCrLf, Ui.Run(Sub() Click(lo_Db, "btnVerify"), DialogResult.OK))
        Ctl(Of TextBox)(lo_Db, "txtpwd").Text = ""
        Assert.Empty(Ui.Run(Sub() Click(lo_Db, "btnVerify"), DialogResult.OK))
        Assert.Equal("Please enter Password", Ctl(Of ErrorProvider)(lo_Db, "errProvider").GetError(Ctl(Of TextBox)(lo_Db, "txtpwd")))
        lo_Db.Dispose()
    End Sub

    <Fact>
    Public Sub CreateDatabase_RunsTheSchemaScriptIntoAnEmptyDatabase_AndWritesTheIni()
        ' An empty database is created first and the INI text is kept.
        Dim ls_Db = "qt_new_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        clsDataStore.Access.UpdateStatement("CREATE DATABASE " & ls_Db)
        ' Finally writes the kept INI text back so later tests connect to their usual database.
        Dim ls_Ini = File.ReadAllText(sl_INIPath)
        Dim lo_Db As New frmCreateDatabase
        Try
            lo_Db.Show()
            Ctl(Of TextBox)(lo_Db, "txtServer").Text = wf_ReadINI_SQLServer()
            Ctl(Of TextBox)(lo_Db, "txtdbname").Text = ls_Db
            Ctl(Of TextBox)(lo_Db, "txtuserid").Text = wf_ReadINI_SQLUserID()
            Ctl(Of TextBox)(lo_Db, "txtpwd").Text = wf_ReadINI_SQLPassword()
            Ui.Run(Sub() Click(lo_Db, "btnVerify"), DialogResult.OK)
            ' The click handler is invoked by name with Nothing as sender. It must report success,
            ' write the new name into the INI's SqlServer section and leave an Employee row with
            ' empID 1.
            Dim lo_Messages = Ui.Run(Sub() Invoke(lo_Db, "btnCreateDatabase_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Contains(lo_Messages, Function(m) m.StartsWith("QuotationTracker|Database created successfully!"))
            Assert.Equal(ls_Db, INIReadWrite.INIRead(sl_INIPath, "SqlServer", "DatabaseName", ""))
            Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM " & ls_Db & ".Employee WHERE empID = 1")))
        Finally
            File.WriteAllText(sl_INIPath, ls_Ini)
            If Not lo_Db.IsDisposed Then lo_Db.Dispose()
        End Try
    End Sub

End Class
