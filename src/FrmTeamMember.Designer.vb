<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTeamMember
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cboTeamMember = New System.Windows.Forms.ComboBox()
        Me.lblTMemberName = New System.Windows.Forms.Label()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tooltipTeamMember = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefreshEmployee = New System.Windows.Forms.Button()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboTeamMember
        '
        Me.cboTeamMember.BackColor = System.Drawing.Color.White
        Me.cboTeamMember.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeamMember.ForeColor = System.Drawing.Color.Black
        Me.cboTeamMember.FormattingEnabled = True
        Me.cboTeamMember.Location = New System.Drawing.Point(63, 60)
        Me.cboTeamMember.Name = "cboTeamMember"
        Me.cboTeamMember.Size = New System.Drawing.Size(301, 24)
        Me.cboTeamMember.TabIndex = 0
        Me.tooltipTeamMember.SetToolTip(Me.cboTeamMember, "Select Team Member")
        '
        'lblTMemberName
        '
        Me.lblTMemberName.AutoSize = True
        Me.lblTMemberName.BackColor = System.Drawing.Color.Transparent
        Me.lblTMemberName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTMemberName.Location = New System.Drawing.Point(8, 63)
        Me.lblTMemberName.Name = "lblTMemberName"
        Me.lblTMemberName.Size = New System.Drawing.Size(53, 16)
        Me.lblTMemberName.TabIndex = 3
        Me.lblTMemberName.Text = "Name *"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOk, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(428, 50)
        Me.TlStrip.TabIndex = 25
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Image = My.Resources.Resources.Ok2018
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnOk.Size = New System.Drawing.Size(46, 40)
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOk.ToolTipText = "Ok (Ctrl O)"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 38)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'tooltipTeamMember
        '
        Me.tooltipTeamMember.ForeColor = System.Drawing.Color.Black
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshEmployee.FlatAppearance.BorderSize = 0
        Me.btnRefreshEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshEmployee.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(399, 65)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshEmployee.TabIndex = 2
        Me.tooltipTeamMember.SetToolTip(Me.btnRefreshEmployee, "Refresh Employee List")
        Me.btnRefreshEmployee.UseVisualStyleBackColor = True
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddEmployee.FlatAppearance.BorderSize = 0
        Me.btnAddEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEmployee.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddEmployee.Location = New System.Drawing.Point(371, 65)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(16, 16)
        Me.btnAddEmployee.TabIndex = 1
        Me.tooltipTeamMember.SetToolTip(Me.btnAddEmployee, "Go to Employee Master")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'FrmTeamMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(428, 106)
        Me.Controls.Add(Me.btnRefreshEmployee)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblTMemberName)
        Me.Controls.Add(Me.cboTeamMember)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTeamMember"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Team Member"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboTeamMember As System.Windows.Forms.ComboBox
    Friend WithEvents lblTMemberName As System.Windows.Forms.Label
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents tooltipTeamMember As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
End Class
