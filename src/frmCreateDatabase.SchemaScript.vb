Partial Public Class frmCreateDatabase
    Inherits System.Windows.Forms.Form

    Private osqlTrans As New clsDataStore.Access.Transaction

    'Setting Color & menu border
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TstripSettings.BackColor = gc_BackColor
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Public Sub New()
        InitializeComponent()
        ' The toolbar only exists after InitializeComponent, so the custom renderer must be
        ' assigned after that call.
        Me.TstripSettings.Renderer = New ClsToolbarRenderer
    End Sub

    'Running the schema script shipped beside the program (Scripts\QuotationTracker.sql, data version 10):
    'each batch ending at a line holding only GO goes through the open _SQL_Temp transaction.
    Private Sub wp_RunScripts_10()
        Dim ls_Path As String
        Dim ls_Line As String
        Dim lo_Batch As New System.Text.StringBuilder
        ' No Catch here: an error reaches btnCreateDatabase_Click, which rolls back and shows the message.
        ls_Path = System.IO.Path.Combine(sl_ApplicationPath, "Scripts", "QuotationTracker.sql")
        For Each ls_Line In System.IO.File.ReadAllLines(ls_Path)
            If ls_Line.Trim().ToUpper() = "GO" Then
                wp_RunBatch(lo_Batch.ToString())
                lo_Batch.Length = 0
            ElseIf Not ls_Line.TrimStart().StartsWith("--") Then
                lo_Batch.AppendLine(ls_Line)
            End If
        Next
        wp_RunBatch(lo_Batch.ToString())
    End Sub

    Private Sub wp_RunBatch(ByVal ls_Batch As String)
        If ls_Batch.Trim() <> "" Then
            osqlTrans.UpdateStatement_SQL_Temp(ls_Batch)
        End If
    End Sub
End Class
