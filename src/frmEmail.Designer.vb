<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmail))
        Me.lblEmailTo = New System.Windows.Forms.Label
        Me.lblMailSubject = New System.Windows.Forms.Label
        Me.lblMailMsg = New System.Windows.Forms.Label
        Me.TlStripEmail = New System.Windows.Forms.ToolStrip
        Me.tsbMailMe = New System.Windows.Forms.ToolStripButton
        Me.tsbmailClose = New System.Windows.Forms.ToolStripButton
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton
        Me.ttEmail = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMailTo = New System.Windows.Forms.TextBox
        Me.txtMailSubject = New System.Windows.Forms.TextBox
        Me.txtMailMsg = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.TlStripEmail.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEmailTo
        '
        Me.lblEmailTo.AutoSize = True
        Me.lblEmailTo.Location = New System.Drawing.Point(11, 59)
        Me.lblEmailTo.Name = "lblEmailTo"
        Me.lblEmailTo.Size = New System.Drawing.Size(23, 16)
        Me.lblEmailTo.TabIndex = 0
        Me.lblEmailTo.Text = "To"
        '
        'lblMailSubject
        '
        Me.lblMailSubject.AutoSize = True
        Me.lblMailSubject.Location = New System.Drawing.Point(11, 87)
        Me.lblMailSubject.Name = "lblMailSubject"
        Me.lblMailSubject.Size = New System.Drawing.Size(51, 16)
        Me.lblMailSubject.TabIndex = 1
        Me.lblMailSubject.Text = "Subject"
        '
        'lblMailMsg
        '
        Me.lblMailMsg.AutoSize = True
        Me.lblMailMsg.Location = New System.Drawing.Point(11, 115)
        Me.lblMailMsg.Name = "lblMailMsg"
        Me.lblMailMsg.Size = New System.Drawing.Size(58, 16)
        Me.lblMailMsg.TabIndex = 2
        Me.lblMailMsg.Text = "Message"
        '
        'TlStripEmail
        '
        Me.TlStripEmail.BackColor = System.Drawing.Color.White
        Me.TlStripEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStripEmail.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStripEmail.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStripEmail.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStripEmail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMailMe, Me.tsbmailClose, Me.tsbCopy})
        Me.TlStripEmail.Location = New System.Drawing.Point(0, 0)
        Me.TlStripEmail.Name = "TlStripEmail"
        Me.TlStripEmail.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStripEmail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStripEmail.Size = New System.Drawing.Size(795, 52)
        Me.TlStripEmail.TabIndex = 3
        '
        'tsbMailMe
        '
        Me.tsbMailMe.Image = My.Resources.Resources.Email_2019
        Me.tsbMailMe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMailMe.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbMailMe.Name = "tsbMailMe"
        Me.tsbMailMe.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbMailMe.Size = New System.Drawing.Size(82, 42)
        Me.tsbMailMe.Text = "Send Mail"
        Me.tsbMailMe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbMailMe.ToolTipText = "Click to Send Mail (Ctrl S)"
        '
        'tsbmailClose
        '
        Me.tsbmailClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbmailClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbmailClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.tsbmailClose.Image = CType(resources.GetObject("tsbmailClose.Image"), System.Drawing.Image)
        Me.tsbmailClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbmailClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbmailClose.Name = "tsbmailClose"
        Me.tsbmailClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbmailClose.Size = New System.Drawing.Size(49, 40)
        Me.tsbmailClose.Text = "r"
        Me.tsbmailClose.ToolTipText = "Close (Esc)"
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
        'txtMailTo
        '
        Me.txtMailTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMailTo.ForeColor = System.Drawing.Color.Black
        Me.txtMailTo.Location = New System.Drawing.Point(88, 59)
        Me.txtMailTo.Name = "txtMailTo"
        Me.txtMailTo.ReadOnly = True
        Me.txtMailTo.Size = New System.Drawing.Size(677, 23)
        Me.txtMailTo.TabIndex = 4
        Me.ttEmail.SetToolTip(Me.txtMailTo, "Mail To")
        '
        'txtMailSubject
        '
        Me.txtMailSubject.BackColor = System.Drawing.Color.White
        Me.txtMailSubject.ForeColor = System.Drawing.Color.Black
        Me.txtMailSubject.Location = New System.Drawing.Point(88, 87)
        Me.txtMailSubject.Name = "txtMailSubject"
        Me.txtMailSubject.Size = New System.Drawing.Size(677, 23)
        Me.txtMailSubject.TabIndex = 5
        Me.ttEmail.SetToolTip(Me.txtMailSubject, "Subject")
        '
        'txtMailMsg
        '
        Me.txtMailMsg.BackColor = System.Drawing.Color.White
        Me.txtMailMsg.Location = New System.Drawing.Point(88, 115)
        Me.txtMailMsg.Multiline = True
        Me.txtMailMsg.Name = "txtMailMsg"
        Me.txtMailMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMailMsg.Size = New System.Drawing.Size(677, 256)
        Me.txtMailMsg.TabIndex = 6
        Me.ttEmail.SetToolTip(Me.txtMailMsg, "Message")
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.Color.White
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(88, 376)
        Me.txtNote.MaxLength = 250
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNote.Size = New System.Drawing.Size(677, 65)
        Me.txtNote.TabIndex = 36
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(11, 381)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(34, 16)
        Me.lblNote.TabIndex = 35
        Me.lblNote.Text = "Note"
        '
        'frmEmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(795, 467)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtMailMsg)
        Me.Controls.Add(Me.txtMailSubject)
        Me.Controls.Add(Me.txtMailTo)
        Me.Controls.Add(Me.TlStripEmail)
        Me.Controls.Add(Me.lblMailMsg)
        Me.Controls.Add(Me.lblMailSubject)
        Me.Controls.Add(Me.lblEmailTo)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email"
        Me.TlStripEmail.ResumeLayout(False)
        Me.TlStripEmail.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmailTo As System.Windows.Forms.Label
    Friend WithEvents lblMailSubject As System.Windows.Forms.Label
    Friend WithEvents lblMailMsg As System.Windows.Forms.Label
    Friend WithEvents TlStripEmail As System.Windows.Forms.ToolStrip
    Friend WithEvents ttEmail As System.Windows.Forms.ToolTip
    Friend WithEvents tsbMailMe As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbmailClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMailTo As System.Windows.Forms.TextBox
    Friend WithEvents txtMailSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtMailMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
End Class
