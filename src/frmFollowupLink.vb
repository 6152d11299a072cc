' Link dialog of frmFollowUp's Link tab, written from its caller: StaticID is the lead; Save stores the file
' path in EnquiryLink and adds the row to the caller's dt_FollowUpEnqLink (frmFollowUp reloads the tab after).
Imports System.Data.SqlClient

''' <summary>
''' Stores a chosen file path as a link of lead StaticID. Browse fills the path box from a file
''' dialog. wp_Save requires a non-blank path, then inserts an EnquiryLink row with the file name
''' taken from the path, the picker's date, type 0 and the remarks. It then adds the same values to
''' dt_FollowUpEnqLink when the caller has set it, and closes with OK.
''' </summary>
Public Class frmFollowupLink

    Public Property StaticID As Long
    Public Property dt_FollowUpEnqLink As DataTable

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Using lo_Dialog As New OpenFileDialog
                lo_Dialog.Filter = "All files(*.*)|*.*"
                If lo_Dialog.ShowDialog() = DialogResult.OK Then txtFilePath.Text = lo_Dialog.FileName
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Save()
        Dim ls_Path As String = Trim(txtFilePath.Text)
        Try
            ' A blank or whitespace-only path marks the box with an error and returns, so nothing
            ' is written and the dialog stays open.
            If ls_Path = "" Then
                errProvider.SetError(txtFilePath, "Please Browse FileName To Link.")
                MsgBox("Please Browse FileName To Link.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' GetFileName keeps the text after the last separator, so C:\Docs\offer.pdf gives
            ' offer.pdf.
            Dim ls_Name As String = System.IO.Path.GetFileName(ls_Path)
            Dim ll_elID As Long = clsDataStore.Access.InsertStatement(
                "INSERT INTO EnquiryLink (enqID,elFilePath,elFileName,elDate,elType_usrcID,elRemarks) VALUES (@enqID,@Path,@Name,@Date,0,@Remarks)",
                New SqlParameter() {New SqlParameter("@enqID", StaticID), New SqlParameter("@Path", ls_Path), New SqlParameter("@Name", ls_Name),
                    New SqlParameter("@Date", dtpLinkDate.Value.Date), New SqlParameter("@Remarks", Trim(txtRemarks.Text))})
            ' With no table set, the link is stored only in the database.
            If dt_FollowUpEnqLink IsNot Nothing Then
                Dim ldr_Row As DataRow = dt_FollowUpEnqLink.NewRow()
                ldr_Row("elID") = ll_elID
                ldr_Row("enqID") = StaticID
                ' Date drops the time of day, matching the value written to elDate.
                ldr_Row("elDate") = dtpLinkDate.Value.Date
                ldr_Row("elFilePath") = ls_Path
                ldr_Row("elFileName") = ls_Name
                ldr_Row("elRemarks") = Trim(txtRemarks.Text)
                dt_FollowUpEnqLink.Rows.Add(ldr_Row)
            End If
            MsgBox("Link Saved", MsgBoxStyle.Information, "QuotationTracker")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        wp_Save()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The renderer is set after InitializeComponent, because TlStrip is created there.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
End Class
