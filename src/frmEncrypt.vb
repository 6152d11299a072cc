''' <summary>
''' Shows ClsEncryptDecrypt.Encrypt output for the text in txtEncrypt and lets the user copy it to
''' the clipboard. Each handler shows its own errors in a QuotationTracker message box, and closing
''' the form clears ObjectForm.go_frmEncrypt.
''' </summary>
Public Class frmEncrypt

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            ' Closing raises FormClosed, which clears the shared form reference.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub

    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        Try
            Me.txtCopy.Text = ClsEncryptDecrypt.Encrypt(Me.txtEncrypt.Text)
        Catch ex As Exception
            ' Clearing the output on failure keeps earlier ciphertext from being copied.
            Me.txtCopy.Text = String.Empty
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            Clipboard.Clear()
            ' If txtCopy is empty, SetText throws and the clipboard stays cleared.
            Clipboard.SetText(Me.txtCopy.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmEncrypt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' This stops ObjectForm from holding a reference to the closed form.
            ObjectForm.go_frmEncrypt = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmEncrypt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
