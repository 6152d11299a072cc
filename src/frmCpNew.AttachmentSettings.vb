' Saves and checks the attachment settings of the control panel and exercises the FTP attachment
' store. The two save routines each write one SystemSettingsChild row: the local folder settings
' go to the Attachment row and the FTP settings to the AttachmentS row. The Verify handlers run
' validation first and then enable or disable the matching Save button. The FTP request helpers
' read the user, password and URL straight from the text boxes, so they act on what is typed
' rather than on what was saved. They work under "<url>/QT_DMS/DMSTemp" and test for a path with
' an NLST listing before MKD, DELE or RMD. Uploads and downloads pass through the local folder
' C:\temp\QT_DMS.
Partial Public Class frmCpNew
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' InitializeComponent has to run first so the toolstrip and both context menus exist before
	''' their renderers are replaced.
	''' </summary>
	Public Sub New()

		InitializeComponent()

		' Each control gets its own ClsToolbarRenderer instance rather than a shared one.
		tlStripControlPanel.Renderer = New ClsToolbarRenderer()
		cmsESMSPopup.Renderer = New ClsToolbarRenderer()
		cmsCSMSPopup.Renderer = New ClsToolbarRenderer()

	End Sub

#Region "Private Methods"
	''' <summary>
	''' Writes the path to sscText1, the enabled flag to sscYesNo1, the maximum file size to
	''' sscNumber1 and the quota to sscNumber2. A blank number is stored as 0, and a stored 0 is
	''' shown back as blank. If parsing fails, the Catch shows the message and no UPDATE is sent.
	''' </summary>
	Private Sub wp_Edit_DMS()

		'Cursor
		Me.Cursor = Cursors.WaitCursor

		Try

			Dim ll_Quota, ll_MaxQuotaSize As Long
			Dim lb_EnableDMS As Boolean
			Dim ls_DMSPath As String

			'Empty Fields, if 'Enabled' is not checked
			If chkAttachment.Checked = False Then
				txtDMSpath.Text = ""
				' Assigning the integer 0 puts the text "0" in the box, which CLng below reads
				' back as 0, so unchecking clears all stored values.
				txtMaxFileSize_Dms.Text = 0
				txtDiskQuotaDms.Text = 0
				' The disk-used box is cleared for display only; it is not part of the UPDATE.
				txtDiskUsedDMS.Text = 0
			End If

			ls_DMSPath = txtDMSpath.Text
			' CheckState converts to Boolean, so Unchecked gives False while both Checked and
			' Indeterminate give True.
			lb_EnableDMS = chkAttachment.CheckState

			If txtMaxFileSize_Dms.Text = "" Then
				ll_MaxQuotaSize = 0
			Else
				' CLng throws on text such as "10MB", and the Catch reports it. Decimal text is
				' rounded to even, so "2.5" becomes 2 and "3.5" becomes 4.
				ll_MaxQuotaSize = CLng(txtMaxFileSize_Dms.Text)
			End If

			If txtDiskQuotaDms.Text = "" Then
				ll_Quota = 0
			Else
				ll_Quota = CLng(txtDiskQuotaDms.Text)
			End If


			' Single quotes in the path are doubled, so a folder named it's is sent as 'it''s'.
			' The numbers are concatenated as they are, and the enum value Attachment selects the
			' row.
			Dim ls_Statement As String = "UPDATE SystemSettingsChild " & _
 "SET sscText1 = '" & Replace(ls_DMSPath, "'", "''") & "', " & _
 " sscYesNo1 = " & ClsValueParser.BooleanValue(lb_EnableDMS) & "," & _
	 " sscNumber1 = " & ll_MaxQuotaSize & ", " & _
	 " sscNumber2 = " & ll_Quota & _
	 " WHERE sscID = " & modLogin.eSystemSettingsChild.Attachment

			' This save runs as a single statement without a transaction, unlike the FTP save.
			clsDataStore.Access.UpdateStatement(ls_Statement)

			' Example: a typed "0" is stored as 0, and the box then shows blank, the same as an
			' empty entry.
			If ll_MaxQuotaSize = 0 Then
				txtMaxFileSize_Dms.Text = ""
			Else
				txtMaxFileSize_Dms.Text = ll_MaxQuotaSize
			End If

			If ll_Quota = 0 Then
				txtDiskQuotaDms.Text = ""
			Else
				txtDiskQuotaDms.Text = ll_Quota
			End If

			MsgBox("Attachment settings saved!", MsgBoxStyle.Information, "QuotationTracker")

		Catch Excep As Exception

			MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")

		End Try

		'Arrow Cursor
		Me.Cursor = Cursors.Arrow


	End Sub


	''' <summary>
	''' Stores the URL in sscText1, the user in sscText2, the encrypted password in sscText3, the
	''' flag in sscYesNo1 and the maximum size in sscNumber1, all inside one transaction. The
	''' Transaction object is created before the Try so the Catch can reach it.
	''' </summary>
	Private Sub wp_Edit_FTP()

		'Cursor
		Me.Cursor = Cursors.WaitCursor

		'Transaction
		Dim Trans As New clsDataStore.Access.Transaction

		Try

			Dim ll_MaxQuotaSize As Long
			Dim lb_EnableFTP As Boolean
			Dim ls_EncryptedPassword, ls_Statement, ls_Url, ls_UserID As String

			'Empty Fields, if 'Enabled' is not checked
			If chkAttachS.Checked = False Then
				txtFTPUserID.Text = ""
				txtFTPPass.Text = ""
				txtFTPUrl.Text = ""
				' Unchecking clears the credentials, so the saved row loses the user, password and
				' URL as well as the size.
				txtMaxFileSize_FTP.Text = 0
			End If

			lb_EnableFTP = chkAttachS.CheckState
			ls_UserID = txtFTPUserID.Text
			' Only the stored copy is encrypted; the password box keeps the plain text, which the
			' FTP helpers read.
			ls_EncryptedPassword = ClsEncryptDecrypt.Encrypt(txtFTPPass.Text)
			ls_Url = txtFTPUrl.Text

			If txtMaxFileSize_FTP.Text = "" Then
				ll_MaxQuotaSize = 0
			Else
				ll_MaxQuotaSize = CLng(txtMaxFileSize_FTP.Text)
			End If

			' The transaction begins only after every input has been read and parsed.
			Trans.BeginTransaction()

			ls_Statement = "UPDATE SystemSettingsChild  " & _
			"SET sscText1 = '" & Replace(ls_Url, "'", "''") & "'," & _
			"sscText2 = '" & Replace(ls_UserID, "'", "''") & "'," & _
			" sscText3 = '" & Replace(ls_EncryptedPassword, "'", "''") & "'," & _
 "sscYesNo1 = " & ClsValueParser.BooleanValue(lb_EnableFTP) & ", " & _
			" sscNumber1 =" & ll_MaxQuotaSize & _
			" WHERE sscID = " & modLogin.eSystemSettingsChild.AttachmentS

			Trans.UpdateStatement(ls_Statement)

			' The commit comes before the box is reformatted, so a failure there cannot undo a
			' saved row.
			Trans.CommitTransaction()

			If ll_MaxQuotaSize = 0 Then
				txtMaxFileSize_FTP.Text = ""
			Else
				txtMaxFileSize_FTP.Text = ll_MaxQuotaSize
			End If

			MsgBox("Attachment(S) settings saved!", MsgBoxStyle.Information, "QuotationTracker")

		Catch Excep As Exception

			' Rolls back whatever the transaction holds and then reports the error.
			Trans.RollbackTransaction()
			MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")

		End Try

		'Arrow Cursor
		Me.Cursor = Cursors.Arrow
	End Sub
#End Region

#Region "Attachment Settings"
	''' <summary>
	''' The outer Try catches anything that gets past wp_Edit_DMS's own handler. That method also
	''' sets and resets the cursor itself.
	''' </summary>
	Private Sub btnDMSSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDMSSave.Click

		Me.Cursor = Cursors.WaitCursor

		Try
			wp_Edit_DMS()
		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		Me.Cursor = Cursors.Arrow
	End Sub



	''' <summary>
	''' This handler wraps wp_Edit_FTP the same way, so an error there shows at most one message
	''' box.
	''' </summary>
	Private Sub btnFTPSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTPSave.Click
		'Cursor
		Me.Cursor = Cursors.WaitCursor

		Try
			wp_Edit_FTP()
		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		'Arrow Cursor
		Me.Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' Returns True only when a listing of the folder DirPath itself (trailing "/") gets a reply. Any
	''' failure (bad URI, rejected login, network error, missing path) gives False, so callers cannot
	''' tell these apart.
	''' </summary>
	Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
		' The result starts as True and only the Catch lowers it, so any response from the server
		' counts as success.
		Dim result As Boolean = True
		Dim ls_Password As String
		Dim ls_UserID As String

		Dim ftpResponse As System.Net.FtpWebResponse = Nothing
		Try

			ls_UserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text

			Dim ftpReq As System.Net.FtpWebRequest = System.Net.WebRequest.Create(DirPath & "/")

			ftpReq.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)
			ftpReq.Method = "NLST" ' not PWD: Mono sends PWD without changing to the path first
			ftpResponse = ftpReq.GetResponse()

		Catch ex As Exception
			result = False
		Finally
			' The response is closed in Finally so the connection is released on both the success
			' path and the failure path.
			If Not ftpResponse Is Nothing Then ftpResponse.Close()
		End Try

		Return result
	End Function

	''' <summary>
	''' Sends the local file C:\temp\QT_DMS\QT.txt to DMSTemp/QT.txt, first creating DMSTemp with
	''' MKD when the listing fails.
	''' </summary>
	Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)

		Dim ls_FTPurl As String
		Dim ls_FTPUserID As String
		Dim ls_Password As String
		Dim lreader As System.IO.Stream = Nothing
		Dim lfilestream As System.IO.FileStream = Nothing
		Dim src As String
		Dim ftpResponse As System.Net.FtpWebResponse = Nothing
		' A VB array bound of 1024 gives 1025 elements, so each Read asks for up to 1025 bytes.
		Dim astrUploadFileList(1024) As Byte
		Dim li As Integer
		Dim ls_UploadPath As String
		Dim li_FlagSuceess As Integer

		ls_UploadPath = String.Empty

		Try
			ls_FTPUserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text
			ls_FTPurl = txtFTPUrl.Text


			' If any field holds the text "Not Defined", no request is made and the user is asked
			' to check the settings instead.
			If ls_FTPUserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_FTPurl <> "Not Defined" Then

				ls_UploadPath = ls_FTPurl & "/QT_DMS/DMSTemp"

				'Checking if directory exist
				li_FlagSuceess = wf_CheckDirectoryOnFTP(ls_UploadPath)

				' The Boolean result is stored in an Integer, so False becomes 0 and True becomes
				' -1; 0 means the listing failed.
				If li_FlagSuceess = 0 Then
					' Get the object used to communicate with the server.
					Dim ftpReq As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ls_UploadPath)
					ftpReq.Method = "MKD"

					ftpReq.Credentials = New System.Net.NetworkCredential(ls_FTPUserID, ls_Password)
					ftpResponse = ftpReq.GetResponse()
					ftpResponse.Close()
					ftpResponse = Nothing

				End If

				'Get Request Stream
				Dim ftpReq2 As System.Net.FtpWebRequest = System.Net.WebRequest.Create(ls_UploadPath & "/QT.txt")
				ftpReq2.Method = "STOR"
				ftpReq2.Credentials = New System.Net.NetworkCredential(ls_FTPUserID, ls_Password)
				' Setting Proxy to Nothing makes the upload connect directly instead of through
				' the default proxy.
				ftpReq2.Proxy = Nothing
				lreader = ftpReq2.GetRequestStream()


				src = "C:\temp\QT_DMS\QT.txt"
				' If the file is missing, FileMode.Open throws FileNotFoundException, an
				' IOException, which is caught below. wp_MkNotePadFile_FTP writes this file.
				lfilestream = System.IO.File.Open(src, IO.FileMode.Open)

				' Read returns 0 only at end of file. Example: a 2,500-byte file goes up as 1025 +
				' 1025 + 450 bytes.
				While True
					li = lfilestream.Read(astrUploadFileList, 0, astrUploadFileList.Length)
					If li = 0 Then Exit While
					lreader.Write(astrUploadFileList, 0, li)
				End While

				' The request stream has to be closed before GetResponse, which finishes the STOR
				' and returns the server's status.
				lreader.Close()


				'Response
				ftpResponse = ftpReq2.GetResponse()

			Else
				MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Upload Path", MsgBoxStyle.Information, "QuotationTracker")
			End If

		Catch UrlFormatEx As System.UriFormatException
			' A URI error is rethrown without a message. IO and web errors show a box and are then
			' rethrown, so the caller can show a second one.
			Throw UrlFormatEx
		Catch ioEx As System.IO.IOException
			MsgBox(ioEx.Message, MsgBoxStyle.Critical, "QuotationTracker")
			Throw ioEx
		Catch webEx As System.Net.WebException
			MsgBox(webEx.Message, MsgBoxStyle.Critical, "QuotationTracker")
			Throw webEx
		Finally
			' Finally closes the response, the file and the request stream on every path; a second
			' Close on an already closed stream does nothing.
			If Not ftpResponse Is Nothing Then ftpResponse.Close()
			If Not lfilestream Is Nothing Then lfilestream.Close()
			If Not lreader Is Nothing Then lreader.Close()
		End Try
	End Sub


	''' <summary>
	''' Without a Method set, FtpWebRequest downloads the file. The copy lands in C:\Temp\QT_DMS
	''' under the same name, and errors are rethrown to the caller without a message.
	''' </summary>
	Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)

		Dim ls_Password As String
		Dim ls_UserID As String
		Dim ls_Url As String
		Dim Lreader As System.IO.Stream = Nothing
		Dim lfilestream As System.IO.FileStream = Nothing
		Dim lReader1 As System.IO.StreamReader = Nothing
		Dim abfileread(1024) As Byte
		Dim faFileRequest As System.Net.FtpWebRequest
		Dim ftpResponse As System.Net.FtpWebResponse

		Try

			ls_UserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text
			ls_Url = txtFTPUrl.Text

			If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_Url <> "Not Defined" Then
				If System.IO.Directory.Exists("C:\Temp\QT_DMS") = False Then
					' The backslashes are turned into the platform separator; on Windows the path
					' stays the same.
					System.IO.Directory.CreateDirectory("C:\Temp\QT_DMS".Replace("\"c, IO.Path.DirectorySeparatorChar))
				End If

				faFileRequest = System.Net.WebRequest.Create(ls_Url & "/QT_DMS/DMSTemp/" & ls_ViewFileName)

				faFileRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)
				ftpResponse = faFileRequest.GetResponse()
				Lreader = ftpResponse.GetResponseStream()


				' File.Create truncates an existing local file, so a repeated download overwrites
				' the earlier copy.
				lfilestream = System.IO.File.Create("C:\Temp\QT_DMS\" & ls_ViewFileName)

				Dim li As Integer
				While True
					' Same 1025-byte copy loop as the upload, running from the response stream to
					' the local file.
					li = Lreader.Read(abfileread, 0, abfileread.Length)
					If li = 0 Then Exit While
					lfilestream.Write(abfileread, 0, li)
				End While

				lfilestream.Flush()
				lfilestream.Close()

			Else

				MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, "QuotationTracker")

			End If

		Catch UrlFormatEx As System.UriFormatException

			Throw UrlFormatEx

		Catch webEx As System.Net.WebException

			Throw webEx

		Catch ioEx As System.IO.IOException

			Throw ioEx

		Finally

			' Finally closes the response stream and the local file even when the copy throws part
			' way through.
			If Not lReader1 Is Nothing Then
				lReader1.Close()
			Else
				If Not Lreader Is Nothing Then Lreader.Close()
			End If
			If Not lfilestream Is Nothing Then lfilestream.Close()

		End Try
	End Sub

	''' <summary>
	''' A DELE is sent only when an NLST of the file path gets a reply, so a missing file is skipped
	''' without an error. Other errors are rethrown.
	''' </summary>
	Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)

		Me.Cursor = Cursors.WaitCursor
		Dim ls_Password As String
		Dim ls_Url As String
		Dim ls_UserID As String
		Dim ftpResponse As System.Net.FtpWebResponse = Nothing
		Dim ls_FTPDirPath As String = String.Empty
		Dim faFileRequest As System.Net.FtpWebRequest

		Try

			ls_UserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text
			ls_Url = txtFTPUrl.Text

			ls_FTPDirPath = ls_Url & "/QT_DMS/DMSTemp"

			'Check if directory exist 
			Dim lb_FlagSuceess As Boolean = wf_CheckDirectoryOnFTPDel(ls_FTPDirPath & "/" & FileName)

			If lb_FlagSuceess = True Then

				faFileRequest = System.Net.WebRequest.Create(ls_FTPDirPath & "/" & FileName)
				faFileRequest.Method = "DELE"
				faFileRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

				ftpResponse = faFileRequest.GetResponse()
				faFileRequest = Nothing
			End If

		Catch ex As Exception
			Throw ex
		Finally
			If Not ftpResponse Is Nothing Then ftpResponse.Close()
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' RMD is sent for DMSTemp only when listing it succeeds, so a directory that is already gone
	''' is skipped without an error.
	''' </summary>
	Private Sub wp_DeleteDirectoryFrom_FTP()
		Dim ls_Password As String
		Dim ls_Url As String
		Dim ls_UserID As String
		Dim ftpResponse As System.Net.FtpWebResponse = Nothing
		Dim ls_FTPDirPath As String = String.Empty
		Dim faFileRequest As System.Net.FtpWebRequest

		Try

			ls_UserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text
			ls_Url = txtFTPUrl.Text

			ls_FTPDirPath = ls_Url & "/QT_DMS/DMSTemp"

			'Check if directory exist 
			Dim lb_FlagSuceess As Boolean = wf_CheckDirectoryOnFTPDel(ls_FTPDirPath)

			If lb_FlagSuceess = True Then

				faFileRequest = System.Net.WebRequest.Create(ls_FTPDirPath)
				faFileRequest.Method = "RMD"
				faFileRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

				ftpResponse = faFileRequest.GetResponse()
				faFileRequest = Nothing
			End If
		Catch ex As Exception
			Throw ex
		Finally
			If Not ftpResponse Is Nothing Then ftpResponse.Close()
		End Try
	End Sub

	''' <summary>
	''' Same contract as wf_CheckDirectoryOnFTP, but it lists DirPath as given (no trailing "/"), so it
	''' also works on a file path.
	''' It returns False when listing is not permitted.
	''' </summary>
	Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
		Me.Cursor = Cursors.WaitCursor
		Dim result As Boolean = True
		Dim ls_Password As String
		Dim ls_UserID As String

		Dim ftpResponse As System.Net.FtpWebResponse = Nothing
		Try

			ls_UserID = txtFTPUserID.Text
			ls_Password = txtFTPPass.Text


			Dim ftpReq As System.Net.FtpWebRequest = System.Net.WebRequest.Create(DirPath)
			'  FTP List Directory requires permission to list the directory contents
			ftpReq.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)
			ftpReq.Method = "NLST"
			ftpResponse = ftpReq.GetResponse()

		Catch ex As Exception
			result = False
		Finally
			If Not ftpResponse Is Nothing Then ftpResponse.Close()
		End Try

		Return result
	End Function

	''' <summary>
	''' Opens C:\temp\QT_DMS\QT.txt in append mode, so each call adds another "EQMS DMS" line and
	''' creates the file if it is missing. StreamWriter does not create the folder, so a missing
	''' folder ends in the error box.
	''' </summary>
	Private Sub wp_MkNotePadFile_FTP()

		Dim ls_FilePath As String
		Dim objReader As IO.StreamWriter
		Dim ActFilename As String
		Dim FileLogic As String = "EQMS DMS"

		Try

			ActFilename = "C:\temp\QT_DMS"
			ls_FilePath = ActFilename & "\QT.txt"

			If ls_FilePath = "" Then Exit Sub

			objReader = New IO.StreamWriter(ls_FilePath, True)
			objReader.WriteLine(FileLogic)
			objReader.Close()

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' Save is enabled only when both wf_Isvalid_FTP and the Verify check of the typed URL and
	''' credentials pass. A failed validation leaves the button as it was.
	''' </summary>
	Private Sub btnFTPVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTPVerify.Click

		Me.Cursor = Cursors.WaitCursor

		Try
			Dim lb_Result As Boolean

			'Call the Validation Functions
			lb_Result = wf_Isvalid_FTP()

			If lb_Result = True Then

				'Instantiate the Class
				wo_CpAttachmentS = New clsControlPanel.AttachmentS

				lb_Result = wo_CpAttachmentS.Verify(txtFTPUrl.Text, txtFTPUserID.Text, txtFTPPass.Text)

				If lb_Result = True Then
					MsgBox("Attachment(S) Path ... OK", MsgBoxStyle.Information, "QuotationTracker")
					btnFTPSave.Enabled = True
				Else
					MsgBox("Attachment(S) Path ... Not OK", MsgBoxStyle.Critical, "QuotationTracker")
					btnFTPSave.Enabled = False
				End If

			End If

		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		Me.Cursor = Cursors.Arrow

	End Sub

	''' <summary>
	''' ls_ErrLittle gathers the text for the result message. A blank or whitespace path fails
	''' without calling Verify, and Save is enabled only when the check returns True.
	''' </summary>
	Private Sub btnDMSVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDMSVerify.Click

		'Cursor
		Me.Cursor = Cursors.WaitCursor

		Try
			Dim lb_Result, lb_ExitFn As Boolean
			Dim ls_ErrLittle As String = ""

			'Call the Validation Functions
			lb_ExitFn = wf_Isvalid_DMS()

			If lb_ExitFn = False Then
				' Exit Sub skips the cursor reset at the end, so the cursor is restored here
				' first.
				Me.Cursor = Cursors.Arrow
				Exit Sub
			End If

			'Begin DMS Verify
			If Trim(txtDMSpath.Text) <> "" Then
				wo_CpAttachment = New clsControlPanel.Attachment()
				lb_Result = wo_CpAttachment.Verify(txtDMSpath.Text)
				If lb_Result = True Then
					lb_ExitFn = True
					ls_ErrLittle += " Attachment Path ...  OK " & vbNewLine
				Else
					lb_ExitFn = False
					ls_ErrLittle += " Attachment Path ...   Not OK" & vbNewLine
				End If
			Else
				lb_ExitFn = False
				' Plain assignment here, not +=, because nothing has been added to the message yet
				' on this path.
				ls_ErrLittle = "Attachment Path Cannot be blank" & vbNewLine & " Attachment Path ...   Not OK" & vbNewLine
			End If

			If lb_ExitFn = True Then
				MsgBox(ls_ErrLittle, MsgBoxStyle.Information, "QuotationTracker")
				btnDMSSave.Enabled = True
			Else
				MsgBox(ls_ErrLittle, MsgBoxStyle.Critical, "QuotationTracker")
				btnDMSSave.Enabled = False
			End If

		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		'Arrow Cursor
		Me.Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' The dialog opens at the current path. On cancel, SelectedPath stays at that preset, so the
	''' box is left unchanged; an empty box stays empty.
	''' </summary>
	Private Sub btnDMSPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDMSPath.Click
		Try
			Me.Cursor = Cursors.WaitCursor
			Dim BrowsePath As FolderBrowserDialog = New FolderBrowserDialog()
			BrowsePath.SelectedPath = txtDMSpath.Text
			BrowsePath.ShowDialog()

			If BrowsePath.SelectedPath <> "" Then
				txtDMSpath.Text = BrowsePath.SelectedPath.ToString
			End If
			Me.Cursor = Cursors.Arrow
		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub
#End Region

	''' <summary>
	''' The tab Key strings have to match the tab keys exactly. An unmatched key leaves the caption,
	''' picture and focus as they were.
	''' </summary>
	Private Sub utControlPanel_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utControlPanel.SelectedTabChanged
		Try

			Select Case e.Tab.Key
				Case "Backup"
					lblCPCaption.Text = "Backup Path"
					picCP.Image = My.Resources.db_Path_2018
					txtBupPath.Focus()
				Case "Report"
					lblCPCaption.Text = "Replace Report"
					picCP.Image = My.Resources.ReplaceReports_2018
					lbllnkQuotation.Focus()
				Case "DMS"
					lblCPCaption.Text = "Attachment"
					picCP.Image = My.Resources.Attachment
					txtDMSpath.Focus()
				Case "FTP"
					lblCPCaption.Text = "Attachment(S)"
					picCP.Image = My.Resources._2018_Attachment_S_a
					txtFTPUserID.Focus()
				Case "SMS"
					lblCPCaption.Text = "SMS"
					picCP.Image = My.Resources.SMS1
					txtEmpURL.Focus()
				Case "Mail"
					lblCPCaption.Text = "Mail"
					picCP.Image = My.Resources.Mail1
					txtEmpName.Focus()
				Case "Year"
					lblCPCaption.Text = "Financial Year"
					picCP.Image = My.Resources.Fin_Year
					cboDate.Focus()
				Case "ReportTitle"
					lblCPCaption.Text = "Report Title"
					picCP.Image = My.Resources.ReportTitle_2019
					txtName.Focus()
				Case "Quotation"
					lblCPCaption.Text = "Quotation"
					picCP.Image = My.Resources.reports_2020a
					txtName.Focus()
				Case "Others"
					lblCPCaption.Text = "Others"
					picCP.Image = My.Resources.CP_Others_2022
					txtName.Focus()
			End Select

		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub


	''' <summary>
	''' A license type of 1 stops the save with the trial message. With SMS unchecked, the settings
	''' are saved without verification, so SMS can be turned off without valid details. With SMS
	''' checked, wf_Verify_SMS_Employee must return True before anything is saved.
	''' </summary>
	Private Sub btnEmpSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpSave.Click

		Try

			If lg_LicenseType = 1 Then
				MsgBox("SMS option is not available in Trial Edition." & vbNewLine & "SMS option would be enabled on purchase of license" & vbNewLine & "Contact Galbetia or mail us at sales@vendor.example for more details", MsgBoxStyle.Critical, "QuotationTracker")
				Exit Sub
			End If

			If chkEmpSms.Checked = False Then
				Call wp_Save_SMS_Employee()
			Else
				Dim lb_Result As Boolean

				'Call the Validation Functions
				lb_Result = wf_Verify_SMS_Employee()

				If lb_Result = True Then
					Call wp_Save_SMS_Employee()
				End If

			End If

		Catch Ex As Exception
			MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

	End Sub

End Class
