<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateEnquiry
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
        Me.rbWon = New System.Windows.Forms.RadioButton()
        Me.rbLost = New System.Windows.Forms.RadioButton()
        Me.rbCancel = New System.Windows.Forms.RadioButton()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpStatusDate = New System.Windows.Forms.DateTimePicker()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.cboReason = New System.Windows.Forms.ComboBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtBookedAmount = New System.Windows.Forms.TextBox()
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
        Me.TlStrip.Size = New System.Drawing.Size(380, 25)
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
        'rbWon
        '
        Me.rbWon.Location = New System.Drawing.Point(20, 40)
        Me.rbWon.Name = "rbWon"
        Me.rbWon.Size = New System.Drawing.Size(80, 20)
        Me.rbWon.TabIndex = 0
        Me.rbWon.Text = "Won"
        '
        'rbLost
        '
        Me.rbLost.Location = New System.Drawing.Point(120, 40)
        Me.rbLost.Name = "rbLost"
        Me.rbLost.Size = New System.Drawing.Size(80, 20)
        Me.rbLost.TabIndex = 1
        Me.rbLost.Text = "Lost"
        '
        'rbCancel
        '
        Me.rbCancel.Location = New System.Drawing.Point(220, 40)
        Me.rbCancel.Name = "rbCancel"
        Me.rbCancel.Size = New System.Drawing.Size(80, 20)
        Me.rbCancel.TabIndex = 2
        Me.rbCancel.Text = "Cancel"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(20, 75)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(100, 20)
        Me.lblDate.Text = "Date"
        '
        'dtpStatusDate
        '
        Me.dtpStatusDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStatusDate.Location = New System.Drawing.Point(130, 72)
        Me.dtpStatusDate.Name = "dtpStatusDate"
        Me.dtpStatusDate.Size = New System.Drawing.Size(200, 20)
        Me.dtpStatusDate.TabIndex = 3
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(20, 105)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(100, 20)
        Me.lblReason.Text = "Reason"
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Location = New System.Drawing.Point(130, 102)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(200, 21)
        Me.cboReason.TabIndex = 4
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(20, 135)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(100, 20)
        Me.lblAmount.Text = "Booked Amount"
        '
        'txtBookedAmount
        '
        Me.txtBookedAmount.Location = New System.Drawing.Point(130, 132)
        Me.txtBookedAmount.Name = "txtBookedAmount"
        Me.txtBookedAmount.Size = New System.Drawing.Size(200, 20)
        Me.txtBookedAmount.TabIndex = 5
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(20, 165)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(100, 20)
        Me.lblRemarks.Text = "Notes"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(130, 162)
        Me.txtRemarks.MaxLength = 1000
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(200, 60)
        Me.txtRemarks.TabIndex = 6
        '
        'frmUpdateEnquiry
        '
        Me.ClientSize = New System.Drawing.Size(380, 240)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.rbWon)
        Me.Controls.Add(Me.rbLost)
        Me.Controls.Add(Me.rbCancel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpStatusDate)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtBookedAmount)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateEnquiry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Close Lead"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents rbWon As System.Windows.Forms.RadioButton
    Friend WithEvents rbLost As System.Windows.Forms.RadioButton
    Friend WithEvents rbCancel As System.Windows.Forms.RadioButton
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpStatusDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtBookedAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
