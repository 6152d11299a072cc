' A link (web address or file path) of a lead (frmNewEnquiry's Link tab), written from its callers: StaticID 0
' adds a row to EnquiryLink (the form's odt_EnqLink); the lead's Save stores the rows.
Imports System.IO

Public Class frmEnqLink

    Public Property StaticID As Long
    Public Property EnquiryLink As DataTable

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Trim(txtLink.Text) = "" Then
                errDialog.SetError(txtLink, "Please enter the link")
                MsgBox("Please enter the link", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            If StaticID = 0 Then
                Dim ldr_Row As DataRow = EnquiryLink.NewRow()
                ldr_Row("elDate") = dtpDate.Value.Date
                ldr_Row("elFilePath") = Trim(txtLink.Text)
                ldr_Row("elFileName") = Path.GetFileName(Trim(txtLink.Text).TrimEnd("/"c, "\"c))
                ldr_Row("elRemarks") = Trim(txtRemarks.Text)
                EnquiryLink.Rows.Add(ldr_Row)
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
