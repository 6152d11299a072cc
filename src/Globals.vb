' Other program-wide names the screens read: product name and edition texts, messages, version
' parts, folder helpers, the session clean-up, the INI settings window and the data-version step.
Imports System.IO

Public Module Globals

    ''' <summary>Title of the program's message boxes.</summary>
    Public Const gc_ApplicationName As String = "QuotationTracker"
    Public Const gc_ProductName As String = "QuotationTracker"
    Public gs_ProjectTitle As String = "QuotationTracker"

    Public Const Product_Name As String = "QuotationTracker"

    ''' <summary>Name of the licensed edition (lg_Edition).</summary>
    Public ReadOnly Property Product_Edition As String
        Get
            Select Case lg_Edition
                Case 1 : Return "Lite"
                Case 2 : Return "Basic"
                Case 3 : Return "Standard"
                Case 4 : Return "Professional"
                Case 5 : Return "Enterprise"
                Case 7 : Return "Premium"
                Case Else : Return ""
            End Select
        End Get
    End Property

    Public ReadOnly Property Product_Version As String
        Get
            Return gs_MajorVer & "." & gs_MinorVer & "." & gs_BuildVer
        End Get
    End Property

    ''' <summary>Version parts of the program, set by frmWelcome.</summary>
    Public gs_MajorVer As String = ""
    Public gs_MinorVer As String = ""
    Public gs_BuildVer As String = ""

    ''' <summary>Shown by procedures that are no longer used, and by options not yet available.</summary>
    Public gs_DeleteProcdureMSG As String = "This procedure is no longer available."
    Public gs_PendingMSG As String = "This option is not available yet."

    ''' <summary>Field separator of the product text lines (frmNewEnquiry).</summary>
    Public Const cFT As Char = ControlChars.Tab

    ''' <summary>Tree-node keys of the lead reports (frmReports).</summary>
    Public Const REPORT_1101_RFQ_REPORT As String = "1101"
    Public Const REPORT_1102_REFERENCE_REPORT As String = "1102"
    Public Const REPORT_1104_PENDING_REPORT As String = "1104"
    Public Const REPORT_1401_WON_REPORT As String = "1401"
    Public Const REPORT_1402_LOST_REPORT As String = "1402"

    Public Function CDouble(ByVal po_Value As Object) As Double
        Return CDbl(po_Value)
    End Function

    ''' <summary>Opens a web address, a mailto link or a document with its associated program.</summary>
    Public Sub gp_ProcessInfo(ByVal ps_Target As String)
        Try
            Dim lo_Info As New ProcessStartInfo(ps_Target)
            lo_Info.UseShellExecute = True
            Process.Start(lo_Info)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>Makes a text read from a sheet safe inside a quoted SQL value.</summary>
    Public Function ReplaceSpecialChr(ByVal ps_Text As String) As String
        If ps_Text Is Nothing Then Return ""
        Return ps_Text.Replace("'", "''")
    End Function

    ''' <summary>True when a mobile number list holds a character other than digits, + - ( ),
    ''' spaces and the separators , and ;. pb_Flag is not used.</summary>
    Public Function wf_CheckSpecialChar(ByVal ps_Text As String, ByVal pb_Flag As Boolean) As Boolean
        If ps_Text Is Nothing Then Return False
        For Each lc_Char As Char In ps_Text
            If Not (Char.IsDigit(lc_Char) OrElse "+-() ,;".IndexOf(lc_Char) >= 0) Then Return True
        Next
        Return False
    End Function

#Region "Folders"
    ''' <summary>Creates a folder (and its parents) when it is missing.</summary>
    Public Sub wp_CreateDirectory(ByVal ps_Path As String)
        If Not Directory.Exists(ps_Path) Then Directory.CreateDirectory(ps_Path)
    End Sub

    ''' <summary>Creates the test subfolder QT_DMS\DMSTemp of an attachment folder.</summary>
    Public Function wf_CreateDirectory_DMS(ByVal ps_Path As String) As Boolean
        Return wf_TestFolder(ps_Path & "\QT_DMS\DMSTemp", True)
    End Function

    Public Function wf_DeleteDirectory_DMS(ByVal ps_Path As String) As Boolean
        Return wf_TestFolder(ps_Path & "\QT_DMS\DMSTemp", False)
    End Function

    ''' <summary>Creates the test subfolder BkTemp of a backup folder.</summary>
    Public Function wf_CreateDirectory_Backup(ByVal ps_Path As String) As Boolean
        Return wf_TestFolder(ps_Path & "\BkTemp", True)
    End Function

    Public Function wf_DeleteDirectory_Backup(ByVal ps_Path As String) As Boolean
        Return wf_TestFolder(ps_Path & "\BkTemp", False)
    End Function

    ''' <summary>Creates or removes a test folder; False (after the message) when that fails.</summary>
    Private Function wf_TestFolder(ByVal ps_Folder As String, ByVal pb_Create As Boolean) As Boolean
        Try
            If pb_Create Then
                Directory.CreateDirectory(ps_Folder)
            ElseIf Directory.Exists(ps_Folder) Then
                Directory.Delete(ps_Folder, True)
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Return False
        End Try
    End Function

    ''' <summary>Local folder used while testing the FTP attachment settings.</summary>
    Public Sub wp_CreateDirectory_FTP(ByVal ps_Path As String)
        wp_CreateDirectory(ps_Path.Replace("\"c, Path.DirectorySeparatorChar)) ' nested folders where "\" is no separator (Mono)
    End Sub

    Public Sub wp_DeleteDirectory_FTP(ByVal ps_Path As String)
        ps_Path = ps_Path.Replace("\"c, Path.DirectorySeparatorChar)
        If Directory.Exists(ps_Path) Then Directory.Delete(ps_Path, True)
    End Sub
#End Region

    ''' <summary>Restore of the file (Access) database: this build runs on SQL Server only.</summary>
    Public Sub wp_Restore_Access()
        MsgBox("Restore option is not available in current edition." & vbNewLine & "Kindly Contact Administrator.", MsgBoxStyle.Critical, "QuotationTracker")
    End Sub

    ''' <summary>Clears the session ID stored for the signed-in employee when the program exits.</summary>
    Public Sub wp_DeletesessionID()
        Try
            If ObjectForm.gl_EmpID = -1 Then Exit Sub
            clsDataStore.Access.UpdateStatement("UPDATE Employee SET usrSessionID = '' WHERE empID = @EmpID", New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@EmpID", ObjectForm.gl_EmpID)})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>Opens the window that edits the database settings of the INI file.</summary>
    Public Sub wp_EditionINISettings()
        ObjectForm.ObjFrmAdmin = New frmCreateDatabase
    End Sub

End Module

''' <summary>Data-version steps of the SQL Server database. The schema script creates data
''' version 10, the current one, so there is no older step to run.</summary>
Public Module modSQLDataVersion
    Public Function wf_DataVersion(ByVal pl_Version As Integer) As Boolean
        MsgBox("No migration to data version " & pl_Version & " is needed: the database is created at the current data version.", MsgBoxStyle.Information, "QuotationTracker")
        Return False
    End Function
End Module

''' <summary>Data-version steps of the file (Access) database, which this build does not use.</summary>
Public Module modDataVersion
    Public Function wf_DataVersion(ByVal pl_Version As Integer) As Boolean
        MsgBox("No migration to data version " & pl_Version & " is needed: the database is created at the current data version.", MsgBoxStyle.Information, "QuotationTracker")
        Return False
    End Function
End Module

Partial Public Class clsControlPanel
    Partial Public Class Attachment
        Private Sub wp_CreateDirectory(ByVal ps_Path As String)
            Globals.wp_CreateDirectory(ps_Path)
        End Sub
    End Class
End Class
