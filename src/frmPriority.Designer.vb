<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPriority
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
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnRefreshPriority = New System.Windows.Forms.Button
        Me.btnAddPriority = New System.Windows.Forms.Button
        Me.txtcurPriority = New System.Windows.Forms.TextBox
        Me.cboPriority = New System.Windows.Forms.ComboBox
        Me.lblNewPriority = New System.Windows.Forms.Label
        Me.lblCurPriority = New System.Windows.Forms.Label
        Me.errPriority = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TtipPriority = New System.Windows.Forms.ToolTip(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.errPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(394, 50)
        Me.TlStrip.TabIndex = 128
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(57, 40)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Save (Ctrl S)"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 38)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'btnRefreshPriority
        '
        Me.btnRefreshPriority.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshPriority.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshPriority.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshPriority.FlatAppearance.BorderSize = 0
        Me.btnRefreshPriority.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshPriority.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshPriority.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshPriority.ForeColor = System.Drawing.Color.Black
        Me.btnRefreshPriority.Location = New System.Drawing.Point(356, 97)
        Me.btnRefreshPriority.Name = "btnRefreshPriority"
        Me.btnRefreshPriority.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshPriority.TabIndex = 127
        Me.TtipPriority.SetToolTip(Me.btnRefreshPriority, "Refresh priority")
        Me.btnRefreshPriority.UseVisualStyleBackColor = True
        '
        'btnAddPriority
        '
        Me.btnAddPriority.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddPriority.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddPriority.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddPriority.FlatAppearance.BorderSize = 0
        Me.btnAddPriority.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddPriority.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPriority.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddPriority.ForeColor = System.Drawing.Color.Black
        Me.btnAddPriority.Location = New System.Drawing.Point(328, 97)
        Me.btnAddPriority.Name = "btnAddPriority"
        Me.btnAddPriority.Size = New System.Drawing.Size(16, 16)
        Me.btnAddPriority.TabIndex = 126
        Me.TtipPriority.SetToolTip(Me.btnAddPriority, "Add priority")
        Me.btnAddPriority.UseVisualStyleBackColor = True
        '
        'txtcurPriority
        '
        Me.txtcurPriority.BackColor = System.Drawing.Color.Gainsboro
        Me.txtcurPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcurPriority.ForeColor = System.Drawing.Color.Black
        Me.txtcurPriority.Location = New System.Drawing.Point(77, 56)
        Me.txtcurPriority.Name = "txtcurPriority"
        Me.txtcurPriority.ReadOnly = True
        Me.txtcurPriority.Size = New System.Drawing.Size(301, 23)
        Me.txtcurPriority.TabIndex = 125
        '
        'cboPriority
        '
        Me.cboPriority.BackColor = System.Drawing.Color.White
        Me.cboPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPriority.ForeColor = System.Drawing.Color.Black
        Me.cboPriority.FormattingEnabled = True
        Me.cboPriority.Location = New System.Drawing.Point(77, 93)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(241, 24)
        Me.cboPriority.TabIndex = 124
        Me.TtipPriority.SetToolTip(Me.cboPriority, "Select Priority")
        '
        'lblNewPriority
        '
        Me.lblNewPriority.AutoSize = True
        Me.lblNewPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblNewPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPriority.ForeColor = System.Drawing.Color.Black
        Me.lblNewPriority.Location = New System.Drawing.Point(11, 96)
        Me.lblNewPriority.Name = "lblNewPriority"
        Me.lblNewPriority.Size = New System.Drawing.Size(45, 16)
        Me.lblNewPriority.TabIndex = 123
        Me.lblNewPriority.Text = "New *"
        '
        'lblCurPriority
        '
        Me.lblCurPriority.AutoSize = True
        Me.lblCurPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblCurPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurPriority.ForeColor = System.Drawing.Color.Black
        Me.lblCurPriority.Location = New System.Drawing.Point(11, 59)
        Me.lblCurPriority.Name = "lblCurPriority"
        Me.lblCurPriority.Size = New System.Drawing.Size(51, 16)
        Me.lblCurPriority.TabIndex = 122
        Me.lblCurPriority.Text = "Current"
        '
        'errPriority
        '
        Me.errPriority.ContainerControl = Me
        '
        'frmPriority
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(394, 143)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnRefreshPriority)
        Me.Controls.Add(Me.btnAddPriority)
        Me.Controls.Add(Me.txtcurPriority)
        Me.Controls.Add(Me.cboPriority)
        Me.Controls.Add(Me.lblNewPriority)
        Me.Controls.Add(Me.lblCurPriority)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPriority"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Priority"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshPriority As System.Windows.Forms.Button
    Friend WithEvents btnAddPriority As System.Windows.Forms.Button
    Friend WithEvents txtcurPriority As System.Windows.Forms.TextBox
    Friend WithEvents cboPriority As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewPriority As System.Windows.Forms.Label
    Friend WithEvents lblCurPriority As System.Windows.Forms.Label
    Friend WithEvents errPriority As System.Windows.Forms.ErrorProvider
    Friend WithEvents TtipPriority As System.Windows.Forms.ToolTip
End Class
