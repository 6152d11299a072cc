<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupLink
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpLinkDate = New System.Windows.Forms.DateTimePicker()
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(420, 25)
        '
        'btnSave
        '
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(20, 45)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(90, 20)
        Me.lblDate.Text = "Date"
        '
        'dtpLinkDate
        '
        Me.dtpLinkDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLinkDate.Location = New System.Drawing.Point(115, 42)
        Me.dtpLinkDate.Name = "dtpLinkDate"
        Me.dtpLinkDate.Size = New System.Drawing.Size(200, 20)
        Me.dtpLinkDate.TabIndex = 0
        '
        'lblFilePath
        '
        Me.lblFilePath.Location = New System.Drawing.Point(20, 75)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(90, 20)
        Me.lblFilePath.Text = "File"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(115, 72)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(250, 20)
        Me.txtFilePath.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(370, 71)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(30, 22)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(20, 105)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(90, 20)
        Me.lblRemarks.Text = "Notes"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(115, 102)
        Me.txtRemarks.MaxLength = 1000
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(285, 60)
        Me.txtRemarks.TabIndex = 3
        '
        'frmFollowupLink
        '
        Me.ClientSize = New System.Drawing.Size(420, 180)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpLinkDate)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupLink"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Link File"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpLinkDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
