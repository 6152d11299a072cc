<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetTitleOrganization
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
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnOk = New System.Windows.Forms.ToolStripButton
        Me.tsmiShowAll = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.cboOrganizationEmployee = New System.Windows.Forms.ComboBox
        Me.lblOrganizationEmployee = New System.Windows.Forms.Label
        Me.cboTeam = New System.Windows.Forms.ComboBox
        Me.lblTeam = New System.Windows.Forms.Label
        Me.errSetOrganization = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.errSetOrganization, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOk, Me.tsmiShowAll, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(407, 50)
        Me.TlStrip.TabIndex = 115
        '
        'btnOk
        '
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
        'tsmiShowAll
        '
        Me.tsmiShowAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiShowAll.Margin = New System.Windows.Forms.Padding(0)
        Me.tsmiShowAll.Name = "tsmiShowAll"
        Me.tsmiShowAll.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsmiShowAll.Size = New System.Drawing.Size(78, 40)
        Me.tsmiShowAll.Text = "Show All"
        Me.tsmiShowAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmiShowAll.ToolTipText = "Show all (Ctrl S)"
        Me.tsmiShowAll.Visible = False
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
        'cboOrganizationEmployee
        '
        Me.cboOrganizationEmployee.BackColor = System.Drawing.Color.White
        Me.cboOrganizationEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrganizationEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboOrganizationEmployee.FormattingEnabled = True
        Me.cboOrganizationEmployee.Location = New System.Drawing.Point(111, 117)
        Me.cboOrganizationEmployee.Name = "cboOrganizationEmployee"
        Me.cboOrganizationEmployee.Size = New System.Drawing.Size(266, 24)
        Me.cboOrganizationEmployee.TabIndex = 1
        '
        'lblOrganizationEmployee
        '
        Me.lblOrganizationEmployee.AutoSize = True
        Me.lblOrganizationEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblOrganizationEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrganizationEmployee.Location = New System.Drawing.Point(25, 121)
        Me.lblOrganizationEmployee.Name = "lblOrganizationEmployee"
        Me.lblOrganizationEmployee.Size = New System.Drawing.Size(75, 16)
        Me.lblOrganizationEmployee.TabIndex = 130
        Me.lblOrganizationEmployee.Text = "Employee *"
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.White
        Me.cboTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(112, 79)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(266, 24)
        Me.cboTeam.TabIndex = 0
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(26, 83)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(53, 16)
        Me.lblTeam.TabIndex = 132
        Me.lblTeam.Text = "Team *"
        '
        'errSetOrganization
        '
        Me.errSetOrganization.ContainerControl = Me
        '
        'frmSetTitleOrganization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(407, 174)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cboOrganizationEmployee)
        Me.Controls.Add(Me.lblOrganizationEmployee)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetTitleOrganization"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter By"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errSetOrganization, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboOrganizationEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrganizationEmployee As System.Windows.Forms.Label
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents tsmiShowAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents errSetOrganization As System.Windows.Forms.ErrorProvider
End Class
