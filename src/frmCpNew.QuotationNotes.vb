' Loads the quotation header and thank-you notes from one settings row into two text boxes, shows
' each box's length against its limit, and keeps those counters current as the user types.
Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

#Region "Code Segment"
#Region " ==== Retrieve Information From Database ==== "

    Private Sub wp_Retrieve_Quotation()

        Dim lsSQL As String
        Dim lo_Tbl As New DataTable

        Me.Cursor = Cursors.WaitCursor

        Try
            lsSQL = "SELECT sscText1, sscText2 FROM SystemSettingsChild WHERE sscID = " & 13
            lo_Tbl = clsDataStore.Access.FillStatement(lsSQL)


            ' If the query returns no row, Rows(0) throws and the catch shows the message, leaving
            ' both boxes and counters unchanged.
            If IsDBNull(lo_Tbl.Rows(0)("sscText1")) Then
                txtHeaderNote.Text = ""
            Else
                txtHeaderNote.Text = lo_Tbl.Rows(0)("sscText1")
            End If

            If IsDBNull(lo_Tbl.Rows(0)("sscText2")) Then
                txtThankYouNote.Text = ""
            Else
                txtThankYouNote.Text = lo_Tbl.Rows(0)("sscText2")
            End If

            ' Counter reads length/MaxLength, e.g. 12 characters with MaxLength 250 gives
            ' "12/250".
            lblNotesCountHeader.Text = txtHeaderNote.Text.Length & "/" & txtHeaderNote.MaxLength
            lblNotesCountThankYou.Text = txtThankYouNote.Text.Length & "/" & txtThankYouNote.MaxLength

            ' Set only when both notes loaded without error.
            gs_Dialog = "Quotation"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Runs after the catch too, since it does not rethrow.
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

    Private Sub txtHeaderNote_TextChanged(sender As Object, e As EventArgs) Handles txtHeaderNote.TextChanged
        Try
            ' Same format as the load step, so the counter stays consistent while typing.
            lblNotesCountHeader.Text = txtHeaderNote.Text.Length & "/" & txtHeaderNote.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtThankYouNote_TextChanged(sender As Object, e As EventArgs) Handles txtThankYouNote.TextChanged
        Try
            lblNotesCountThankYou.Text = txtThankYouNote.Text.Length & "/" & txtThankYouNote.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
