Public Class clsControlPanel

#Region "Attachment"

  Public Partial Class Attachment

#Region "Class Member Declarations"
    ''' <summary>
    ''' Attachment switch from sscYesNo1 of row 2; set to False when that row is missing.
    ''' </summary>
    Private wb_IsAttachment As Boolean
    ''' <summary>
    ''' Root folder from sscText1, to which QT_DMS\Enquiry\&lt;ID&gt; is appended; stays Nothing,
    ''' not "", when row 2 is missing.
    ''' </summary>
    Private ws_AttachmentPath As String
    ''' <summary>
    ''' From sscNumber1, 0 when null, and exposed through pFileSize.
    ''' </summary>
    Private wl_FileSize As Long
    Private wl_DiskQuota As Long
    ''' <summary>
    ''' Total size as stored in sscNumber3 when this instance was built; wp_Update_DiskUsed writes
    ''' the database but not this field, so a new instance is needed to see the new figure.
    ''' </summary>
    Private wd_DiskUsed As Double
#End Region

#Region "Class Property Declarations"
    Public ReadOnly Property pIsAttachment() As Boolean
      Get
        Return (wb_IsAttachment)
      End Get
    End Property
    Public ReadOnly Property pAttachmentFilePath() As String
      Get
        Return (ws_AttachmentPath)
      End Get
    End Property
    Public ReadOnly Property pFileSize() As Long
      Get
        Return (wl_FileSize)
      End Get
    End Property
    Public ReadOnly Property pDiskQuota() As Long
      Get
        Return (wl_DiskQuota)
      End Get
    End Property
    Public ReadOnly Property pDiskUsed() As Double
      Get
        Return (wd_DiskUsed)
      End Get
    End Property
#End Region

#Region "Class Method Declarations"
    ''' <summary>
    ''' Loads row sscID=2 once: sscYesNo1 to the switch, sscText1 to the path, sscNumber1 to the
    ''' file size, sscNumber2 to the quota, sscNumber3 to the disk used. An exception shows a
    ''' message box and still leaves a usable object holding whatever fields were read before it.
    ''' </summary>
    Public Sub New()
      Try
        Dim ldt_Settings As New DataTable
        Dim ls_Sql As String
        Dim lo_Value As Object

        ls_Sql = "Select sscText1,sscYesNo1, sscNumber1, sscNumber2, sscNumber3 FROM SystemSettingsChild " & _
        "WHERE sscID=" & 2

        ldt_Settings = clsDataStore.Access.FillStatement(ls_Sql)

        If ldt_Settings.Rows.Count > 0 Then

          ' Each column is tested for DBNull before assignment because converting DBNull to a
          ' Boolean, String or Long throws; non-null values are converted implicitly, so a value
          ' that does not fit the field type ends in the catch.
          lo_Value = ldt_Settings.Rows(0).Item("sscYesNo1")
          If IsDBNull(lo_Value) Then
            wb_IsAttachment = ClsValueParser.BooleanValue(False)
          Else
            wb_IsAttachment = ldt_Settings.Rows(0).Item("sscYesNo1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscText1")
          If IsDBNull(lo_Value) Then
            ws_AttachmentPath = ""
          Else
            ws_AttachmentPath = ldt_Settings.Rows(0).Item("sscText1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber1")
          If IsDBNull(lo_Value) Then
            wl_FileSize = 0
          Else
            wl_FileSize = ldt_Settings.Rows(0).Item("sscNumber1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber2")
          If IsDBNull(lo_Value) Then
            wl_DiskQuota = 0
          Else
            wl_DiskQuota = ldt_Settings.Rows(0).Item("sscNumber2")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber3")
          If IsDBNull(lo_Value) Then
            wd_DiskUsed = 0.0#
          Else
            wd_DiskUsed = ldt_Settings.Rows(0).Item("sscNumber3")
          End If

        Else
          ' With no row only the switch is set; the path stays Nothing and the numbers stay 0.
          wb_IsAttachment = False
        End If


      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Sums eaFileSize over all EnquiryAttachment rows, divides by 1000, applies a floor of 0.01
    ''' and two decimals, and writes the result to sscNumber3 of row 2.
    ''' </summary>
    Public Sub wp_Update_DiskUsed()
      Try
        Dim ld_DiskUsed As Double
        Dim lo_DiskUsed As Object
        Dim ls_Sql As String

        ls_Sql = "Select SUM(eaFileSize) FROM EnquiryAttachment"

        lo_DiskUsed = clsDataStore.Access.GetSingleValue(ls_Sql)

        ' SUM over an empty table gives NULL, which is stored as 0.
        If IsDBNull(lo_DiskUsed) Then
          ld_DiskUsed = 0.0#
        Else
          ld_DiskUsed = lo_DiskUsed
          ' Worked values: a sum of 123456 gives 123.456, stored as 123.46; a sum of 4 gives
          ' 0.004, raised to 0.01. A sum of 0 also becomes 0.01, so only an empty table stores 0.
          ld_DiskUsed = ld_DiskUsed / 1000
          If ld_DiskUsed < 0.01 Then
            ld_DiskUsed = 0.01
          Else
            ld_DiskUsed = Math.Round(ld_DiskUsed, 2)
          End If
        End If

        ' The invariant culture keeps "." as the decimal separator, so under a comma locale 123.46
        ' is not written as 123,46, which would break the SQL text.
        ls_Sql = "Update SystemSettingsChild SET " & _
        "sscNumber3= " & ld_DiskUsed.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
        "WHERE sscID= " & 2

        clsDataStore.Access.UpdateStatement(ls_Sql)

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Lead is the only member; each path builder selects on it, and any other value leaves the
    ''' path empty.
    ''' </summary>
    Public Enum eAttachmentModule As Long
      Lead = 1
    End Enum

    ''' <summary>
    ''' Opens a stored attachment through a local copy. For Lead the source is
    ''' &lt;root&gt;\QT_DMS\Enquiry\&lt;ID&gt;\&lt;FileName&gt;; another module value leaves the
    ''' path empty, which fails the existence test and shows the same message. A missing file ends
    ''' the call with a message, not an exception.
    ''' </summary>
    Public Sub ViewFile(ByVal ModuleName As eAttachmentModule, _
  ByVal ID As Long, _
  ByVal FileName As String)
      Dim ls_attchpath As String = ""
      Try
        Select Case ModuleName
          Case eAttachmentModule.Lead
            ls_attchpath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & FileName
        End Select

        'check the file existense
        If Not System.IO.File.Exists(ls_attchpath) Then
          MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "QuotationTracker")
          Exit Sub
        End If

        ' Replacing "\" with the platform separator lets CreateDirectory build the nested folders
        ' where "\" is not a separator.
        If Not System.IO.Directory.Exists("C:\Temp\QT_DMS\Enquiry\" & ID) Then
          System.IO.Directory.CreateDirectory(("C:\Temp\QT_DMS\Enquiry\" & ID).Replace("\"c, IO.Path.DirectorySeparatorChar))
        End If

        ' The local copy is kept per enquiry, as in the attachment folder, so a file of the same name
        ' in another enquiry is not taken for it. An existing copy is opened as is.
        If System.IO.File.Exists("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName) Then
          System.Diagnostics.Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
        Else
          ' File.Copy is called without overwrite, so the existence check just above is what keeps
          ' it from failing; as long as a local copy exists, changes to the stored file are not
          ' picked up.
          System.IO.File.Copy(ls_attchpath, "C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
          System.Diagnostics.Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
        End If

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Copies a file into the enquiry's folder under its own name, creating that folder when it is
    ''' missing. Errors, such as a missing source or a name already present, are shown in a message
    ''' box and not passed to the caller.
    ''' </summary>
    Public Sub AddFile(ByVal SourceFile_FullName As String, _
 ByVal ModuleName As eAttachmentModule, _
 ByVal ID As Long)

      Dim li_count As Integer
      Dim ls_destfile_fullname As String = ""
      Dim ls_SourceFileName As String
      Dim ls_SourceFile_FullName As String
      Dim ls_directory As String = ""

      Dim ls_List() As String
      ' The file name is the text after the last backslash or slash; "C:\a\b.pdf" gives "b.pdf". A name
      ' with neither is used whole.
      ls_List = Split(SourceFile_FullName.Replace("/", "\"), "\")
      ' GetUpperBound gives the last index, so a path ending in a separator, such as "C:\a\",
      ' yields an empty file name.
      li_count = ls_List.GetUpperBound(0)
      ls_SourceFileName = ls_List(li_count)

      Try
        'get & set all the values for destination
        Select Case ModuleName
          Case eAttachmentModule.Lead
            ls_destfile_fullname = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & ls_SourceFileName
            ls_directory = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID
        End Select

        'If requested directory not exist then create it
        If Not Me.wp_CheckDirectory(ls_directory) Then Me.wp_CreateDirectory(ls_directory)

        'Copy the file
        ls_SourceFile_FullName = SourceFile_FullName
        ' File.Copy without an overwrite flag throws IOException when the enquiry already holds a
        ' file of that name; the catch below reports it.
        System.IO.File.Copy(ls_SourceFile_FullName, ls_destfile_fullname)

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Returns Directory.Exists for the path; if an exception were raised, the message box shows
    ''' and the function returns the Boolean default, False.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean

      Try
        If Not System.IO.Directory.Exists(FilePath) Then
          Return (False)
        Else
          Return (True)
        End If
      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Function

    ''' <summary>
    ''' Deletes one stored file; a missing file or a non-Lead module does nothing. There is no Try,
    ''' so IO errors such as a locked file go to the caller. Local copies under C:\Temp are left as
    ''' they are.
    ''' </summary>
    Public Sub DeleteFile(ByVal ModuleName As eAttachmentModule, _
ByVal ID As Long, _
ByVal FileName As String)

      Dim ls_attchpath As String = ""

      Select Case ModuleName
        Case eAttachmentModule.Lead
          ls_attchpath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & FileName
      End Select
      'Delete the file for existense
      If System.IO.File.Exists(ls_attchpath) Then
        System.IO.File.Delete(ls_attchpath)
      End If
    End Sub

    ''' <summary>
    ''' Removes the enquiry folder. Directory.Delete without the recursive flag throws IOException
    ''' while the folder still holds files, so those files have to be removed first with DeleteFile;
    ''' the exception goes to the caller.
    ''' </summary>
    Public Sub DeleteFolder(ByVal ModuleName As eAttachmentModule, _
     ByVal ID As Long)
      Dim ls_Attchpath As String = ""
      Select Case ModuleName
        Case eAttachmentModule.Lead
          ls_Attchpath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID
      End Select
      'Delete the directory for existense
      If Me.wp_CheckDirectory(ls_Attchpath) Then
        System.IO.Directory.Delete(ls_Attchpath)
      End If
    End Sub

    ''' <summary>
    ''' Tests a candidate root: &lt;FolderPath&gt;\QT_DMS must already exist, then each step must
    ''' return True in order: wf_CreateDirectory_DMS, writing QT.txt, checking its first line,
    ''' deleting it, and wf_DeleteDirectory_DMS. The first False returns False; an exception shows a
    ''' message and the function returns its default, False. ws_AttachmentPath is not changed.
    ''' </summary>
    Public Function Verify(ByVal FolderPath As String) As Boolean
      Try
        'first step check QT_DMS is there on the given path  

        If Not System.IO.Directory.Exists(FolderPath & "\QT_DMS") Then
          Return (False)
        End If

        Dim lb_IsTrue As Boolean

        ' The text file is written into QT_DMS\DMSTemp, so this step has to succeed before the
        ' write.
        lb_IsTrue = wf_CreateDirectory_DMS(FolderPath)
        If Not lb_IsTrue Then
          Return False
        End If
        'third step is create notepad file
        lb_IsTrue = wf_MkNotePadFile_DMS(FolderPath)
        If Not lb_IsTrue Then
          Return False
        End If

        'Fourth step Verify the contents of notepad file  
        lb_IsTrue = CBool(wf_VerifyNotepadContent_DMS(FolderPath))
        If Not lb_IsTrue Then
          Return False
        End If

        'fifth step delete notepad file
        lb_IsTrue = CBool(wf_DelNotePadFile_DMS(FolderPath))
        If Not lb_IsTrue Then
          Return False
        End If

        'sixth step delete directory
        lb_IsTrue = CBool(wf_DeleteDirectory_DMS(FolderPath))
        If Not lb_IsTrue Then
          Return False
        End If

        Return True
      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Function

    ''' <summary>
    ''' Writes the line "ST DMS" to &lt;FolderPath&gt;\QT_DMS\DMSTemp\QT.txt. Append mode creates
    ''' the file when it is absent; a QT.txt left over from an earlier run gets the line added at
    ''' its end, and the read-back checks only the old first line.
    ''' </summary>
    Private Function wf_MkNotePadFile_DMS(ByVal FolderPath As String) As Boolean
      Dim lfi As System.IO.StreamWriter
      Dim ls_path As String = ""

      Try
        ls_path = FolderPath & "\QT_DMS\DMSTemp\QT.txt"

        If ls_path = "" Then
          Return False
        End If

        ' A missing folder or denied access throws here, which shows a message and returns False.
        lfi = New System.IO.StreamWriter(ls_path, True)
        lfi.WriteLine("ST DMS")
        lfi.Close()
        Return True
      Catch Ex As Exception
        MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End Try
    End Function

    ''' <summary>
    ''' Opens QT.txt and compares only its first line with "ST DMS", returning a Boolean inside an
    ''' Object. A missing file makes OpenText throw, which gives a message and False.
    ''' </summary>
    Private Function wf_VerifyNotepadContent_DMS(ByVal FolderPath As String)
      Dim Line As String = ""
      Dim FileName As String = ""
      Dim lfio As System.IO.StreamReader


      Try
        FileName = FolderPath & "\QT_DMS\DMSTemp\QT.txt"
        ' Read the first line of the text file.
        lfio = System.IO.File.OpenText(FileName)
        Line = lfio.ReadLine
        If Line = "ST DMS" Then
          lfio.Dispose()
          Return True
        End If
        lfio.Dispose()
        ' Reached when the file opened but its first line differs, including an empty file, where
        ' ReadLine returns Nothing and the comparison fails; the message text says "File not
        ' found" for this case too.
        MsgBox("File not found", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      Catch Ex As Exception
        MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      Finally
        lfio = Nothing
      End Try
    End Function

    ''' <summary>
    ''' File.Delete does not throw when the file is already gone, so this returns True in that case;
    ''' a locked file or denied access gives a message and False.
    ''' </summary>
    Private Function wf_DelNotePadFile_DMS(ByVal FolderPath As String)
      Dim FileName As String
      Dim fileDMSPath As String

      Try
        fileDMSPath = FolderPath
        FileName = fileDMSPath & "\QT_DMS\DMSTemp\QT.txt"
        System.IO.File.Delete(FileName)
        Return True
      Catch Ex As Exception
        MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End Try
    End Function

#End Region

  End Class

#End Region

#Region "Attachment Server"

  Public Partial Class AttachmentS

#Region "Class Member Declarations"
    ''' <summary>
    ''' FTP attachment switch from sscYesNo1 of row 3; False when that row is missing.
    ''' </summary>
    Private wb_IsAttachmentS As Boolean
    ''' <summary>
    ''' Login name from sscText2; replaced by the argument when Verify is called.
    ''' </summary>
    Private ws_UserID As String
    ''' <summary>
    ''' Password after ClsEncryptDecrypt.Decrypt, passed in every NetworkCredential; Verify replaces
    ''' it with the value it is given, without decrypting.
    ''' </summary>
    Private ws_Password As String
    ''' <summary>
    ''' Base FTP URL from sscText1; every path is built as &lt;URL&gt;/QT_DMS/..., so a trailing "/"
    ''' on the stored value gives a double slash.
    ''' </summary>
    Private ws_URL As String
    Private wl_FileSize As Long
    Private wl_DiskQuota As Long
    Private wd_DiskUsed As Double
#End Region

#Region "Class Property Declarations"

    Public ReadOnly Property pIsAttachmentS() As Boolean
      Get
        Return (wb_IsAttachmentS)
      End Get
    End Property
    Public ReadOnly Property pUserID() As String
      Get
        Return (ws_UserID)
      End Get
    End Property
    Public ReadOnly Property pPassword() As String
      Get
        Return (ws_Password)
      End Get
    End Property
    Public ReadOnly Property pURL() As String
      Get
        Return (ws_URL)
      End Get
    End Property
    Public ReadOnly Property pFileSize() As Long
      Get
        Return (wl_FileSize)
      End Get
    End Property
    Public ReadOnly Property pDiskQuota() As Long
      Get
        Return (wl_DiskQuota)
      End Get
    End Property
    Public ReadOnly Property pDiskUsed() As Double
      Get
        Return (wd_DiskUsed)
      End Get
    End Property
#End Region

#Region "Class Method Declarations"
    ''' <summary>
    ''' Loads row sscID=3 once: sscText1 to the URL, sscText2 to the user, sscText3 to the stored
    ''' password, then sscYesNo1 and sscNumber1 to sscNumber3 as in Attachment. Nulls become "", 0
    ''' or False; with no row only the switch is set, and the strings stay Nothing.
    ''' </summary>
    Public Sub New()
      Try
        Dim ldt_Settings As New DataTable
        Dim ls_Sql As String
        Dim lo_Value As Object

        ls_Sql = "Select sscText1, sscText2, sscText3, sscYesNo1, sscNumber1, sscNumber2, sscNumber3 FROM SystemSettingsChild " & _
        "WHERE sscID=" & 3

        ldt_Settings = clsDataStore.Access.FillStatement(ls_Sql)

        If ldt_Settings.Rows.Count > 0 Then

          lo_Value = ldt_Settings.Rows(0).Item("sscYesNo1")
          If IsDBNull(lo_Value) Then
            wb_IsAttachmentS = ClsValueParser.BooleanValue(False)
          Else
            wb_IsAttachmentS = ldt_Settings.Rows(0).Item("sscYesNo1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscText1")
          If IsDBNull(lo_Value) Then
            ws_URL = ""
          Else
            ws_URL = ldt_Settings.Rows(0).Item("sscText1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscText2")
          If IsDBNull(lo_Value) Then
            ws_UserID = ""
          Else
            ws_UserID = ldt_Settings.Rows(0).Item("sscText2")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscText3")
          If IsDBNull(lo_Value) Then
            ws_Password = ""
          Else
            ws_Password = ldt_Settings.Rows(0).Item("sscText3")
            ' An empty stored password stays "" and is not passed to Decrypt; an exception from
            ' Decrypt lands in the catch, leaving the numeric fields unread.
            If ws_Password <> "" Then ws_Password = ClsEncryptDecrypt.Decrypt(ws_Password)
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber1")
          If IsDBNull(lo_Value) Then
            wl_FileSize = 0
          Else
            wl_FileSize = ldt_Settings.Rows(0).Item("sscNumber1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber2")
          If IsDBNull(lo_Value) Then
            wl_DiskQuota = 0
          Else
            wl_DiskQuota = ldt_Settings.Rows(0).Item("sscNumber2")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscNumber3")
          If IsDBNull(lo_Value) Then
            wd_DiskUsed = 0.0#
          Else
            wd_DiskUsed = ldt_Settings.Rows(0).Item("sscNumber3")
          End If

        Else
          wb_IsAttachmentS = False
        End If


      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Same calculation as Attachment.wp_Update_DiskUsed, but it sums efFileSize over EnquiryFTP
    ''' and writes row 3; a sum of 2500 stores 2.5, and a sum of 7 stores 0.01.
    ''' </summary>
    Public Sub wp_Update_DiskUsed()
      Try
        Dim ld_DiskUsed As Double
        Dim lo_DiskUsed As Object
        Dim ls_Sql As String

        ls_Sql = "Select SUM(efFileSize) FROM EnquiryFTP"

        lo_DiskUsed = clsDataStore.Access.GetSingleValue(ls_Sql)

        If IsDBNull(lo_DiskUsed) Then
          ld_DiskUsed = 0.0#
        Else
          ld_DiskUsed = lo_DiskUsed
          ld_DiskUsed = ld_DiskUsed / 1000
          If ld_DiskUsed < 0.01 Then
            ld_DiskUsed = 0.01
          Else
            ld_DiskUsed = Math.Round(ld_DiskUsed, 2)
          End If
        End If

        ls_Sql = "Update SystemSettingsChild SET " & _
        "sscNumber3= " & ld_DiskUsed.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
        "WHERE sscID= " & 3

        clsDataStore.Access.UpdateStatement(ls_Sql)

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' A separate enum from Attachment.eAttachmentModule, with the same single Lead member.
    ''' </summary>
    Public Enum eAttachmentModule As Long
      Lead = 1
    End Enum

    ''' <summary>
    ''' FileName comes first here, unlike Attachment.ViewFile. Every exception from the download,
    ''' including those it rethrows, ends in this message box.
    ''' </summary>
    Public Sub ViewFile(ByVal FileName As String, _
       ByVal ModuleName As AttachmentS.eAttachmentModule, _
       ByVal ID As Long)

      Dim ls_fullpath As String

      Try
        ' Serves the cached copy in C:\Temp\QT_DMS\Enquiry\<ID> when present, as the download writes
        ' it; otherwise it downloads first.
        ls_fullpath = "C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName

        If System.IO.File.Exists(ls_fullpath) Then
          System.Diagnostics.Process.Start(ls_fullpath)
        Else
          Me.wp_Download_File_From_FTP(FileName, ModuleName, ID)
        End If
      Catch ex As Exception
        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try

    End Sub

    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String, _
        ByVal ModuleName As eAttachmentModule, _
        ByVal ID As Long)

      Dim ls_FTPSite As String
      Dim ls_UserID As String
      Dim ls_Password As String
      Dim lo_Reader As System.IO.StreamReader
      Dim lo_Response As System.Net.FtpWebResponse
      Dim lo_FTPRequest As System.Net.FtpWebRequest
      Dim lo_ReqStream As System.IO.Stream = Nothing
      Dim lo_DownStream As System.IO.FileStream = Nothing
      Dim li_ByteRead As Integer


      Dim lb_Buffer() As Byte

      lo_Reader = Nothing

      Try
        ls_FTPSite = ws_URL
        ls_UserID = ws_UserID
        ls_Password = ws_Password

        ' Only the literal "Not Defined" in one of the three settings stops the request; empty
        ' values pass this test.
        If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_FTPSite <> "Not Defined" Then
          If Not System.IO.Directory.Exists("C:\Temp\QT_DMS\Enquiry\" & ID) Then
            System.IO.Directory.CreateDirectory(("C:\Temp\QT_DMS\Enquiry\" & ID).Replace("\"c, IO.Path.DirectorySeparatorChar))
          End If

          ' This repeats ViewFile's cache test, so a call that skips ViewFile still opens an
          ' existing copy instead of downloading.
          If System.IO.File.Exists("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName) Then
            System.Diagnostics.Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)
            Exit Sub
          End If

          Select Case ModuleName
            Case eAttachmentModule.Lead
              ls_FTPSite = ls_FTPSite & "/QT_DMS/Enquiry/" & ID & "/" & ViewFileName
          End Select

          lo_FTPRequest = System.Net.WebRequest.Create(ls_FTPSite)
          lo_FTPRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

          lo_Response = lo_FTPRequest.GetResponse()
          lo_ReqStream = lo_Response.GetResponseStream()

          lo_DownStream = System.IO.File.Create("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)

          ' ReDim with upper bound 1024 makes a 1025-byte buffer; each Read fills up to that size,
          ' and the loop stops when Read returns 0 at the end of the stream.
          ReDim lb_Buffer(1024)

          Do While (True)
            li_ByteRead = lo_ReqStream.Read(lb_Buffer, 0, lb_Buffer.Length)

            If li_ByteRead = 0 Then Exit Do

            lo_DownStream.Write(lb_Buffer, 0, li_ByteRead)
          Loop

          ' The file is flushed and closed before Process.Start, so the program that opens it sees
          ' the whole content.
          lo_DownStream.Flush()

          lo_DownStream.Close()
          System.Diagnostics.Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)
        Else
          MsgBox("Please verify the settings for" & vbCrLf & _
                        " - UserID" & vbCrLf & _
                        " - Password" & vbCrLf & _
                        " - Download Path", MsgBoxStyle.Information, "QuotationTracker")
        End If

      Catch ex As System.UriFormatException
        Throw ex
      Catch ex As System.Net.WebException
        Throw ex
      Catch ex As System.IO.IOException
        Throw ex
      Finally
        If lo_Reader IsNot Nothing Then
          lo_Reader.Close()
        ElseIf lo_ReqStream IsNot Nothing Then
          lo_ReqStream.Close()
        End If

        If lo_DownStream IsNot Nothing Then
          lo_DownStream.Close()
        End If
      End Try


    End Sub

    ''' <summary>
    ''' Uploads to &lt;URL&gt;/QT_DMS/Enquiry/&lt;ID&gt;/&lt;name&gt;, first creating Enquiry and
    ''' then the ID folder when their listing fails. QT_DMS itself is not created here; Verify
    ''' requires it to exist. IO and web errors are shown and rethrown, and UriFormatException is
    ''' rethrown without a message.
    ''' </summary>
    Public Sub AddFile(ByVal FileFullName As String, ByVal ModuleName As AttachmentS.eAttachmentModule, ByVal ID As Long)

      Dim ls_FtpServer As String
      Dim ls_FilenameWithPath As String
      Dim lo_Response As System.Net.FtpWebResponse = Nothing
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_FtpStream As System.IO.Stream = Nothing
      Dim lo_InStrem As System.IO.FileStream = Nothing
      Dim li_ByteRead As Integer
      Dim lb_Buffer() As Byte

      ls_FtpServer = String.Empty

      Try

        Select Case ModuleName
          Case eAttachmentModule.Lead
            ls_FtpServer = ws_URL & "/QT_DMS/Enquiry"
        End Select

        'First Create Direcroty
        'Check if Directory Existis
        If Not (Me.wf_CheckDirectoryOnFTP(ls_FtpServer)) Then
          ' Each MakeDirectory request names a single new folder, which is why the Enquiry level
          ' is made before the ID level.
          lo_FtpRequest = System.Net.FtpWebRequest.Create(ls_FtpServer)
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
        End If

        Select Case ModuleName
          Case eAttachmentModule.Lead
            ls_FtpServer = ws_URL & "/QT_DMS/Enquiry/" & ID
        End Select

        'First Create Direcroty
        'Check if Directory Existis
        If Not (Me.wf_CheckDirectoryOnFTP(ls_FtpServer)) Then
          lo_FtpRequest = System.Net.FtpWebRequest.Create(ls_FtpServer)
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
        End If

        ' Path.GetFileName keeps only the name, so the local folders of FileFullName do not appear
        ' on the server.
        lo_FtpRequest = System.Net.WebRequest.Create(ls_FtpServer & "/" & System.IO.Path.GetFileName(FileFullName))
        lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
        ' FtpWebRequest supports only download and listing commands through an HTTP proxy, so the
        ' proxy is turned off for the upload.
        lo_FtpRequest.Proxy = Nothing

        lo_FtpStream = lo_FtpRequest.GetRequestStream()

        ls_FilenameWithPath = FileFullName
        lo_InStrem = System.IO.File.Open(ls_FilenameWithPath, System.IO.FileMode.Open)

        ReDim lb_Buffer(1024)

        Do While (True)
          li_ByteRead = lo_InStrem.Read(lb_Buffer, 0, lb_Buffer.Length)
          If li_ByteRead = 0 Then Exit Do
          lo_FtpStream.Write(lb_Buffer, 0, li_ByteRead)
        Loop

        ' Closing the request stream ends the upload; GetResponse then waits for the server's
        ' final reply, so a rejected upload shows up here as a WebException.
        lo_FtpStream.Close()
        lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
      Catch ex As System.UriFormatException
        Throw ex
      Catch ex As System.IO.IOException
        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Throw ex
      Catch Ex As System.Net.WebException
        MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Throw Ex
      Finally
        If lo_Response IsNot Nothing Then
          lo_Response.Close()
        End If
        If lo_InStrem IsNot Nothing Then
          lo_InStrem.Close()
        End If
        If lo_FtpStream IsNot Nothing Then
          lo_FtpStream.Close()
        End If
      End Try
    End Sub

    ''' <summary>
    ''' Deletes one remote file only when listing its path succeeds. A failed check skips the delete
    ''' silently, and a failed delete reaches the caller.
    ''' </summary>
    Public Sub DeleteFile(ByVal FileName As String, _
        ByVal ModuleName As AttachmentS.eAttachmentModule, _
        ByVal ID As Long)
      Dim ls_FtpServer As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_Response As System.Net.FtpWebResponse = Nothing

      ls_FtpServer = String.Empty

      Try

        Select Case ModuleName
          Case eAttachmentModule.Lead
            ls_FtpServer = ws_URL & "/QT_DMS/Enquiry/" & ID
        End Select

        ' The path has no trailing "/", so the server lists the file itself, not a folder.
        If Me.wf_CheckDirectoryOnFTPDel(ls_FtpServer & "/" & FileName) Then
          lo_FtpRequest = System.Net.WebRequest.Create(ls_FtpServer & "/" & FileName)
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
          lo_FtpRequest = Nothing
        End If

      Catch Ex As Exception
        Throw Ex
      Finally
        If lo_Response IsNot Nothing Then
          lo_Response.Close()
        End If
      End Try

    End Sub

    ''' <summary>
    ''' Removes the enquiry's remote folder when it can be listed; there is no Try, so errors from
    ''' RemoveDirectory go to the caller. A server may refuse to remove a folder that still holds
    ''' files, so DeleteFile comes first.
    ''' </summary>
    Public Sub DeleteFolder(ByVal ModuleName As eAttachmentModule, _
     ByVal ID As Long)

      Dim ls_FtpServer As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_Response As System.Net.FtpWebResponse = Nothing

      ls_FtpServer = String.Empty

      Select Case ModuleName
        Case eAttachmentModule.Lead
          ls_FtpServer = ws_URL & "/QT_DMS/Enquiry/" & ID
      End Select

      If Me.wf_CheckDirectoryOnFTP(ls_FtpServer) Then
        lo_FtpRequest = System.Net.FtpWebRequest.Create(ls_FtpServer)

        lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.RemoveDirectory
        lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
        lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)

      End If

    End Sub

    ' Function Verifies the existences of Directory on the FTP Server
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
      ' Starts True and turns False on any exception, so a bad URL, a rejected login or a timeout
      ' all read as a missing folder; AddFile then tries MakeDirectory on it.
      Dim lb_DirExists As Boolean = True
      Dim ls_Pwd As String
      Dim ls_UserID As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_FtpResponse As System.Net.FtpWebResponse = Nothing

      Try
        ls_UserID = ws_UserID
        ls_Pwd = ws_Password
        ' The trailing "/" makes the request change into the folder itself and list it; without it
        ' the last segment is listed as a name in the parent, which some servers answer with an
        ' empty listing, not an error, when the folder is missing.
        lo_FtpRequest = CType(System.Net.WebRequest.Create(DirPath & "/"), System.Net.FtpWebRequest)
        lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
        ' A listing, not PWD: Mono sends PWD without changing to the path first, so PWD alone proves nothing.
        lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
        lo_FtpResponse = CType(lo_FtpRequest.GetResponse, System.Net.FtpWebResponse)
      Catch ex As Exception
        lb_DirExists = False
      Finally
        If lo_FtpResponse IsNot Nothing Then
          lo_FtpResponse.Close()
        End If
      End Try

      Return lb_DirExists
    End Function

    ''' <summary>
    ''' The same listing test without a trailing "/", used for single files and for DMSTemp before
    ''' it is removed; any exception gives False.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
      Dim lb_DirExists As Boolean = True
      Dim ls_Pwd As String
      Dim ls_UserID As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_FtpResponse As System.Net.FtpWebResponse = Nothing
      Try
        ls_UserID = ws_UserID
        ls_Pwd = ws_Password
        lo_FtpRequest = CType(System.Net.WebRequest.Create(DirPath), System.Net.FtpWebRequest)
        lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
        lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
        lo_FtpResponse = CType(lo_FtpRequest.GetResponse, System.Net.FtpWebResponse)
      Catch ex As Exception
        lb_DirExists = False
      Finally
        If lo_FtpResponse IsNot Nothing Then
          lo_FtpResponse.Close()
        End If
      End Try
      Return lb_DirExists
    End Function

    ''' <summary>
    ''' Tests a candidate server. It stores Url, UserID and Password in the fields first, so later
    ''' calls on this object use them whether the test passes or not. &lt;Url&gt;/QT_DMS must
    ''' already exist; QT.txt then goes from C:\temp\QT_DMS to /QT_DMS/DMSTemp and back, and both
    ''' copies and both folders are removed. An exception shows a message, and the function returns
    ''' its default, False.
    ''' </summary>
    Public Function Verify(ByVal Url As String, ByVal UserID As String, ByVal Password As String) As Boolean
      Dim ls_File As String

      Try
        ws_URL = Url
        ws_UserID = UserID
        ws_Password = Password
        If Me.wf_CheckDirectoryOnFTP(Url & "/QT_DMS") Then
          'Second Create notepad file in c:\temp folder
          wp_CreateDirectory_FTP("C:\temp\QT_DMS")
          wp_MkNotePadFile_FTP()
          ls_File = System.IO.Path.GetFileName("C:\temp\QT_DMS\QuotationTracker.txt")
          ' The upload sends C:\temp\QT_DMS\QT.txt to /QT_DMS/DMSTemp/QT.txt and creates DMSTemp
          ' when it is missing.
          wp_Upload_File_On_FTP(ls_File)

          'Fourth step Download the contents from FTP and verify the contents of notepad file  
          wp_DwnldFileFrmFTP("QT.txt")

          'fifth step delete notepad file from ftp
          wp_DeleteFileFrom_FTP("QT.txt")

          'sixth step delete directory from ftp
          wp_DeleteDirectoryFrom_FTP()

          'Delete file from Temp folder

          System.IO.File.Delete("C:\temp\QT_DMS\QT.txt")

          'seventh step delete directory
          wp_DeleteDirectory_FTP("C:\temp\QT_DMS")
          ' Reached only when each step above finished without an exception. wp_MkNotePadFile_FTP
          ' reports its own errors and returns, so a failed local write shows up later as an
          ' upload error.
          Return True
        Else
          Return (False)
        End If

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try

    End Function

    ''' <summary>
    ''' Appends "ST DMS" to C:\temp\QT_DMS\QT.txt, creating the file when absent. Errors are shown
    ''' and not passed on, so Verify continues, and the upload then fails on the missing file.
    ''' </summary>
    Private Sub wp_MkNotePadFile_FTP()
      Dim lfi As System.IO.StreamWriter
      Dim ls_path As String = ""
      Dim ls_pathFull As String = ""

      Try
        ls_path = "C:\temp\QT_DMS"
        ls_pathFull = ls_path & "\QT.txt"

        If ls_pathFull = "" Then
          Exit Sub
        End If

        lfi = New System.IO.StreamWriter(ls_pathFull, True)
        lfi.WriteLine("ST DMS")
        lfi.Close()
      Catch Ex As Exception
        MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

    ''' <summary>
    ''' Uploads C:\temp\QT_DMS\QT.txt to &lt;URL&gt;/QT_DMS/DMSTemp/QT.txt in the same way as
    ''' AddFile: make sure the folder exists, write through the request stream, close it, then read
    ''' the reply. IO and web errors are shown and rethrown.
    ''' </summary>
    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)
      Dim ls_Pwd As String
      Dim ls_UserID As String
      Dim ls_FtpSiteName As String
      Dim ls_FtpServer As String
      Dim lo_Response As System.Net.FtpWebResponse = Nothing
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_FtpStream As System.IO.Stream = Nothing
      Dim lo_InStream As System.IO.FileStream = Nothing
      Dim ls_FileNameWithPath As String
      Dim li_ByteRead As Integer
      Dim lb_Buffer() As Byte

      ls_FtpServer = String.Empty

      Try
        ls_UserID = ws_UserID
        ls_Pwd = ws_Password
        ls_FtpSiteName = ws_URL

        If ls_UserID <> "Not Defined" And ls_Pwd <> "Not Defined" And ls_FtpSiteName <> "Not Defined" Then
          ls_FtpServer = ls_FtpSiteName & "/QT_DMS/DMSTemp"

          If Not (Me.wf_CheckDirectoryOnFTP(ls_FtpServer)) Then
            lo_FtpRequest = System.Net.FtpWebRequest.Create(ls_FtpServer)
            lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
            lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
            lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
          End If

          lo_FtpRequest = System.Net.WebRequest.Create(ls_FtpServer & "/QT.txt")
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
          lo_FtpRequest.Proxy = Nothing

          lo_FtpStream = lo_FtpRequest.GetRequestStream()

          ls_FileNameWithPath = "C:\temp\QT_DMS\QT.txt"
          lo_InStream = System.IO.File.Open(ls_FileNameWithPath, System.IO.FileMode.Open)

          ReDim lb_Buffer(1024)

          Do While (True)
            li_ByteRead = lo_InStream.Read(lb_Buffer, 0, lb_Buffer.Length)

            If li_ByteRead = 0 Then
              Exit Do
            End If
            lo_FtpStream.Write(lb_Buffer, 0, li_ByteRead)

          Loop

          lo_FtpStream.Close()

          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
        Else
          MsgBox("Please verify the settings for" & vbCrLf & _
                       " - UserID" & vbCrLf & _
                       " - Password" & vbCrLf & _
                       " - Upload Path", MsgBoxStyle.Information, "QuotationTracker")
        End If
      Catch ex As System.UriFormatException
        Throw ex
      Catch ex As System.IO.IOException
        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Throw ex
      Catch ex As System.Net.WebException
        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Throw ex
      Finally
        If Not lo_Response Is Nothing Then
          lo_Response.Close()
        End If
        If Not lo_InStream Is Nothing Then
          lo_InStream.Close()
        End If
        If Not lo_FtpStream Is Nothing Then
          lo_FtpStream.Close()
        End If
      End Try
    End Sub

    ''' <summary>
    ''' Downloads &lt;URL&gt;/QT_DMS/DMSTemp/&lt;name&gt; to C:\Temp\QT_DMS\&lt;name&gt;.
    ''' File.Create truncates, so the local QT.txt written earlier in Verify is replaced by the
    ''' fetched copy. Every failure reaches the caller.
    ''' </summary>
    Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)

      Dim ls_FTPSite As String
      Dim ls_UserID As String
      Dim ls_Password As String
      Dim lo_Reader As System.IO.StreamReader
      Dim lo_Response As System.Net.FtpWebResponse
      Dim lo_FTPRequest As System.Net.FtpWebRequest
      Dim lo_ReqStream As System.IO.Stream = Nothing
      Dim lo_DownStream As System.IO.FileStream = Nothing
      Dim li_ByteRead As Integer
      Dim lb_Buffer() As Byte

      lo_Reader = Nothing

      Try
        ls_UserID = ws_UserID
        ls_Password = ws_Password
        ls_FTPSite = ws_URL

        If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_FTPSite <> "Not Defined" Then
          If Not System.IO.Directory.Exists("C:\Temp\QT_DMS") Then
            System.IO.Directory.CreateDirectory("C:\Temp\QT_DMS".Replace("\"c, System.IO.Path.DirectorySeparatorChar)) ' nested folders where "\" is no separator (Mono)
          End If

          lo_FTPRequest = System.Net.WebRequest.Create(ls_FTPSite & "/QT_DMS/DMSTemp/" & ls_ViewFileName)
          lo_FTPRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

          lo_Response = lo_FTPRequest.GetResponse()
          lo_ReqStream = lo_Response.GetResponseStream()

          lo_DownStream = System.IO.File.Create("C:\Temp\QT_DMS\" & ls_ViewFileName)

          ReDim lb_Buffer(1024)

          Do While (True)
            li_ByteRead = lo_ReqStream.Read(lb_Buffer, 0, lb_Buffer.Length)

            If li_ByteRead = 0 Then Exit Do

            lo_DownStream.Write(lb_Buffer, 0, li_ByteRead)
          Loop

          lo_DownStream.Flush()

          lo_DownStream.Close()

        Else
          MsgBox("Please verify the settings for" & vbCrLf & _
                        " - UserID" & vbCrLf & _
                        " - Password" & vbCrLf & _
                        " - Download Path", MsgBoxStyle.Information, "QuotationTracker")
        End If
      Catch ex As System.UriFormatException
        Throw ex
      Catch ex As System.Net.WebException
        Throw ex
      Catch ex As System.IO.IOException
        Throw ex
      Finally
        If lo_Reader IsNot Nothing Then
          lo_Reader.Close()
        ElseIf lo_ReqStream IsNot Nothing Then
          lo_ReqStream.Close()
        End If

        If lo_DownStream IsNot Nothing Then
          lo_DownStream.Close()
        End If
      End Try
    End Sub

    ''' <summary>
    ''' Deletes &lt;URL&gt;/QT_DMS/DMSTemp/&lt;FileName&gt; when a listing of it succeeds; it runs
    ''' before wp_DeleteDirectoryFrom_FTP so that the folder is empty by then.
    ''' </summary>
    Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
      Dim ls_Pwd As String
      Dim ls_UserID As String
      Dim ls_FtpSiteName As String
      Dim ls_FtpServer As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_Response As System.Net.FtpWebResponse = Nothing

      ls_FtpServer = String.Empty

      Try
        ls_UserID = ws_UserID
        ls_Pwd = ws_Password
        ls_FtpSiteName = ws_URL

        ls_FtpServer = ls_FtpSiteName & "/QT_DMS/DMSTemp"

        If Me.wf_CheckDirectoryOnFTPDel(ls_FtpServer & "/" & FileName) Then
          lo_FtpRequest = System.Net.WebRequest.Create(ls_FtpServer & "/" & FileName)
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
          lo_FtpRequest = Nothing
        End If
      Catch ex As Exception
        Throw ex
      Finally
        If lo_Response IsNot Nothing Then
          lo_Response.Close()
        End If
      End Try
    End Sub

    ''' <summary>
    ''' Removes &lt;URL&gt;/QT_DMS/DMSTemp when it can be listed; QT_DMS stays in place for the next
    ''' Verify to find.
    ''' </summary>
    Private Sub wp_DeleteDirectoryFrom_FTP()
      Dim ls_Pwd As String
      Dim ls_UserID As String
      Dim ls_FtpSiteName As String
      Dim ls_FtpServer As String
      Dim lo_FtpRequest As System.Net.FtpWebRequest
      Dim lo_Response As System.Net.FtpWebResponse = Nothing

      ls_FtpServer = String.Empty

      Try
        ls_UserID = ws_UserID
        ls_Pwd = ws_Password
        ls_FtpSiteName = ws_URL

        ls_FtpServer = ls_FtpSiteName & "/QT_DMS/DMSTemp"

        If Me.wf_CheckDirectoryOnFTPDel(ls_FtpServer) Then
          lo_FtpRequest = System.Net.WebRequest.Create(ls_FtpServer)
          lo_FtpRequest.Method = System.Net.WebRequestMethods.Ftp.RemoveDirectory
          lo_FtpRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Pwd)
          lo_Response = CType(lo_FtpRequest.GetResponse(), System.Net.FtpWebResponse)
          lo_FtpRequest = Nothing
        End If
      Catch ex As Exception
        Throw ex
      Finally
        If lo_Response IsNot Nothing Then
          lo_Response.Close()
        End If
      End Try
    End Sub

#End Region


  End Class

#End Region

#Region "Quotation"
  ''' <summary>
  ''' Holds the two note texts from row sscID=13.
  ''' </summary>
  Public Class Quotation

#Region "Class Member Declarations"
    ''' <summary>
    ''' From sscText1; "" when null, Nothing when row 13 is missing.
    ''' </summary>
    Private ws_HeaderNote As String
    Private ws_ThankYouNote As String
#End Region

#Region "Class Property Declarations"
    Public ReadOnly Property pHeaderNote() As String
      Get
        Return (ws_HeaderNote)
      End Get
    End Property

    Public ReadOnly Property pThankYouNote() As String
      Get
        Return (ws_ThankYouNote)
      End Get
    End Property

#End Region

#Region "Class Method Declarations"
    ''' <summary>
    ''' Loads row 13 once. With no row both notes stay Nothing, because unlike the attachment
    ''' classes there is no else branch; errors only show a message box.
    ''' </summary>
    Public Sub New()
      Try
        Dim ldt_Settings As New DataTable
        Dim ls_Sql As String
        Dim lo_Value As Object

        ls_Sql = "Select sscText1, sscText2 FROM SystemSettingsChild " & _
        "WHERE sscID=" & 13

        ldt_Settings = clsDataStore.Access.FillStatement(ls_Sql)

        If ldt_Settings.Rows.Count > 0 Then

          lo_Value = ldt_Settings.Rows(0).Item("sscText1")
          If IsDBNull(lo_Value) Then
            ws_HeaderNote = ""
          Else
            ws_HeaderNote = ldt_Settings.Rows(0).Item("sscText1")
          End If

          lo_Value = ldt_Settings.Rows(0).Item("sscText2")
          If IsDBNull(lo_Value) Then
            ws_ThankYouNote = ""
          Else
            ws_ThankYouNote = ldt_Settings.Rows(0).Item("sscText2")
          End If
        End If

      Catch Excpt As Exception
        MsgBox(Excpt.Message, MsgBoxStyle.Critical, "QuotationTracker")
      End Try
    End Sub

#End Region

  End Class
#End Region
End Class
