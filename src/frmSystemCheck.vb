' frmSystemCheck: lists what the program needs and whether it is there (database, program folder,
' backup folder); opened from the Control Panel (frmCpNew btnSystemCheck) as an MDI child.
Imports System.IO

Public Class frmSystemCheck

    Private Sub frmSystemCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wp_Check()
    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        wp_Check()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>Fills the list: one row per check, "OK" or what is wrong.</summary>
    Private Sub wp_Check()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clearing first lets Refresh replace the rows instead of appending a second set.
            lvwCheck.Items.Clear()
            wp_AddRow("Database (" & wf_ReadINI_SQLDBName() & ")", wf_DatabaseResult())
            wp_AddRow("Program folder writable", wf_FolderResult(Application.StartupPath))
            Dim ls_Backup As String = ""
            ' The backup path comes from the settings row whose sscID is the Backup enum value.
            ' DBNull or Nothing leaves it empty, which shows "Not set" and skips the write test.
            Dim lo_Value As Object = clsDataStore.Access.GetSingleValue("SELECT sscText1 FROM SystemSettingsChild WHERE sscID = @id",
                                                                         {New SqlClient.SqlParameter("@id", CInt(eSystemSettingsChild.Backup))})
            If Not IsDBNull(lo_Value) AndAlso lo_Value IsNot Nothing Then ls_Backup = CStr(lo_Value)
            wp_AddRow("Backup folder", If(ls_Backup = "", "Not set", wf_FolderResult(ls_Backup)))
            wp_AddRow("Runtime", Environment.Version.ToString())
        Catch ex As Exception
            ' An exception here stops the remaining checks, but rows already added stay listed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_AddRow(ByVal ps_Check As String, ByVal ps_Result As String)
        ' The first array element fills the first column and the second becomes its subitem.
        lvwCheck.Items.Add(New ListViewItem(New String() {ps_Check, ps_Result}))
    End Sub

    Private Function wf_DatabaseResult() As String
        Try
            ' The count is discarded; the check passes only if the query runs without throwing.
            clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM SystemSettingsChild")
            Return "OK"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Function wf_FolderResult(ByVal ps_Folder As String) As String
        Try
            ' A GUID in the name keeps the probe from overwriting an existing file. Writing and
            ' then deleting it tests that the folder accepts both operations.
            Dim ls_File As String = Path.Combine(ps_Folder, "QT_Check_" & Guid.NewGuid().ToString("N") & ".tmp")
            File.WriteAllText(ls_File, "QuotationTracker")
            File.Delete(ls_File)
            Return "OK"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
