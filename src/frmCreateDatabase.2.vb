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
End Class
