' Recolors the search-close button while the pointer is over it, and keeps a live character count
' for the notes box.
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

#Region " Methods "

    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        ' The wait cursor wraps only the color change and is then set to Arrow rather than the
        ' previous cursor.
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        Try
            ' Shows the used length against the limit, for example 12 characters with MaxLength
            ' 250 gives "12/250".
            lblNotesCount.Text = txtNotes.Text.Length & "/" & txtNotes.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
