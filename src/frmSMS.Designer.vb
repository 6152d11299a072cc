<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMS))
        Me.ttSMS = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSMSTo = New System.Windows.Forms.TextBox()
        Me.txtSMSMessage = New System.Windows.Forms.TextBox()
        Me.TlStripSMS = New System.Windows.Forms.ToolStrip()
        Me.tsbSendSMS = New System.Windows.Forms.ToolStripButton()
        Me.tsbSmsClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton()
        Me.lblSMSTo = New System.Windows.Forms.Label()
        Me.lblSMSMsg = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.TlStripSMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSMSTo
        '
        Me.txtSMSTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSMSTo.ForeColor = System.Drawing.Color.Black
        Me.txtSMSTo.Location = New System.Drawing.Point(83, 62)
        Me.txtSMSTo.Name = "txtSMSTo"
        Me.txtSMSTo.ReadOnly = True
        Me.txtSMSTo.Size = New System.Drawing.Size(301, 23)
        Me.txtSMSTo.TabIndex = 4
        Me.ttSMS.SetToolTip(Me.txtSMSTo, "Name ")
        '
        'txtSMSMessage
        '
        Me.txtSMSMessage.BackColor = System.Drawing.Color.White
        Me.txtSMSMessage.ForeColor = System.Drawing.Color.Black
        Me.txtSMSMessage.Location = New System.Drawing.Point(83, 90)
        Me.txtSMSMessage.Multiline = True
        Me.txtSMSMessage.Name = "txtSMSMessage"
        Me.txtSMSMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMSMessage.Size = New System.Drawing.Size(301, 180)
        Me.txtSMSMessage.TabIndex = 6
        Me.ttSMS.SetToolTip(Me.txtSMSMessage, "Message ")
        '
        'TlStripSMS
        '
        Me.TlStripSMS.BackColor = System.Drawing.Color.White
        Me.TlStripSMS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TlStripSMS.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStripSMS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStripSMS.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStripSMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSendSMS, Me.tsbSmsClose, Me.tsbCopy})
        Me.TlStripSMS.Location = New System.Drawing.Point(0, 0)
        Me.TlStripSMS.Name = "TlStripSMS"
        Me.TlStripSMS.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStripSMS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStripSMS.Size = New System.Drawing.Size(412, 52)
        Me.TlStripSMS.TabIndex = 0
        '
        'tsbSendSMS
        '
        Me.tsbSendSMS.Image = My.Resources.Resources.SMS_2019
        Me.tsbSendSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSendSMS.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbSendSMS.Name = "tsbSendSMS"
        Me.tsbSendSMS.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbSendSMS.Size = New System.Drawing.Size(86, 42)
        Me.tsbSendSMS.Text = "Send SMS"
        Me.tsbSendSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSendSMS.ToolTipText = "Click to Send SMS (Ctrl S)"
        '
        'tsbSmsClose
        '
        Me.tsbSmsClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbSmsClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSmsClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.tsbSmsClose.ForeColor = System.Drawing.Color.Black
        Me.tsbSmsClose.Image = CType(resources.GetObject("tsbSmsClose.Image"), System.Drawing.Image)
        Me.tsbSmsClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSmsClose.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbSmsClose.Name = "tsbSmsClose"
        Me.tsbSmsClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbSmsClose.Size = New System.Drawing.Size(49, 42)
        Me.tsbSmsClose.Text = "r"
        Me.tsbSmsClose.ToolTipText = "Close (Esc)"
        '
        'tsbCopy
        '
        Me.tsbCopy.Image = My.Resources.Resources.Copy_2019
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbCopy.Size = New System.Drawing.Size(58, 40)
        Me.tsbCopy.Text = "Copy"
        Me.tsbCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCopy.ToolTipText = "Copy (Ctrl O)"
        '
        'lblSMSTo
        '
        Me.lblSMSTo.AutoSize = True
        Me.lblSMSTo.Location = New System.Drawing.Point(11, 63)
        Me.lblSMSTo.Name = "lblSMSTo"
        Me.lblSMSTo.Size = New System.Drawing.Size(23, 16)
        Me.lblSMSTo.TabIndex = 1
        Me.lblSMSTo.Text = "To"
        '
        'lblSMSMsg
        '
        Me.lblSMSMsg.AutoSize = True
        Me.lblSMSMsg.Location = New System.Drawing.Point(11, 92)
        Me.lblSMSMsg.Name = "lblSMSMsg"
        Me.lblSMSMsg.Size = New System.Drawing.Size(58, 16)
        Me.lblSMSMsg.TabIndex = 3
        Me.lblSMSMsg.Text = "Message"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(11, 281)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(34, 16)
        Me.lblNote.TabIndex = 7
        Me.lblNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.Color.White
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(83, 276)
        Me.txtNote.MaxLength = 100
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNote.Size = New System.Drawing.Size(301, 77)
        Me.txtNote.TabIndex = 34
        '
        'frmSMS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(412, 368)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtSMSMessage)
        Me.Controls.Add(Me.txtSMSTo)
        Me.Controls.Add(Me.lblSMSMsg)
        Me.Controls.Add(Me.lblSMSTo)
        Me.Controls.Add(Me.TlStripSMS)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS"
        Me.TlStripSMS.ResumeLayout(False)
        Me.TlStripSMS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ttSMS As ToolTip
    Friend WithEvents TlStripSMS As ToolStrip
    Friend WithEvents tsbSendSMS As ToolStripButton
    Friend WithEvents tsbSmsClose As ToolStripButton
    Friend WithEvents lblSMSTo As Label
    Friend WithEvents lblSMSMsg As Label
    Friend WithEvents txtSMSTo As TextBox
    Friend WithEvents txtSMSMessage As TextBox
    Friend WithEvents lblNote As Label
    Friend WithEvents txtNote As TextBox
    Friend WithEvents tsbCopy As ToolStripButton
End Class
