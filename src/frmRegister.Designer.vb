<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.lblLicence = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(20, 20)
        Me.lblProduct.Name = "lblProduct"
        '
        'lblLicence
        '
        Me.lblLicence.AutoSize = True
        Me.lblLicence.Location = New System.Drawing.Point(20, 50)
        Me.lblLicence.Name = "lblLicence"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(20, 90)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 26)
        Me.btnClose.Text = "Close"
        '
        'frmRegister
        '
        Me.ClientSize = New System.Drawing.Size(360, 135)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblLicence)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmRegister"
        Me.Text = "License"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblLicence As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
