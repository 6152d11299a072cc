<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeEnquiryType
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboEnquiryType = New System.Windows.Forms.ComboBox
        Me.txtCurType = New System.Windows.Forms.TextBox
        Me.btnRefreshEnquiryType = New System.Windows.Forms.Button
        Me.btnAddEnquiryType = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipChngEnquiryType = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "New *"
        '
        'cboEnquiryType
        '
        Me.cboEnquiryType.BackColor = System.Drawing.Color.White
        Me.cboEnquiryType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.cboEnquiryType.FormattingEnabled = True
        Me.cboEnquiryType.Location = New System.Drawing.Point(81, 100)
        Me.cboEnquiryType.Name = "cboEnquiryType"
        Me.cboEnquiryType.Size = New System.Drawing.Size(241, 24)
        Me.cboEnquiryType.TabIndex = 2
        Me.tooltipChngEnquiryType.SetToolTip(Me.cboEnquiryType, "Select new Lead Type")
        '
        'txtCurType
        '
        Me.txtCurType.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCurType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurType.ForeColor = System.Drawing.Color.Black
        Me.txtCurType.Location = New System.Drawing.Point(81, 63)
        Me.txtCurType.Name = "txtCurType"
        Me.txtCurType.ReadOnly = True
        Me.txtCurType.Size = New System.Drawing.Size(301, 23)
        Me.txtCurType.TabIndex = 3
        Me.tooltipChngEnquiryType.SetToolTip(Me.txtCurType, "Lead Type")
        '
        'btnRefreshEnquiryType
        '
        Me.btnRefreshEnquiryType.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshEnquiryType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshEnquiryType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshEnquiryType.FlatAppearance.BorderSize = 0
        Me.btnRefreshEnquiryType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshEnquiryType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshEnquiryType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.btnRefreshEnquiryType.Location = New System.Drawing.Point(359, 105)
        Me.btnRefreshEnquiryType.Name = "btnRefreshEnquiryType"
        Me.btnRefreshEnquiryType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshEnquiryType.TabIndex = 113
        Me.tooltipChngEnquiryType.SetToolTip(Me.btnRefreshEnquiryType, "Refresh Lead Type")
        Me.btnRefreshEnquiryType.UseVisualStyleBackColor = True
        '
        'btnAddEnquiryType
        '
        Me.btnAddEnquiryType.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddEnquiryType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddEnquiryType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddEnquiryType.FlatAppearance.BorderSize = 0
        Me.btnAddEnquiryType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddEnquiryType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEnquiryType.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.btnAddEnquiryType.Location = New System.Drawing.Point(331, 105)
        Me.btnAddEnquiryType.Name = "btnAddEnquiryType"
        Me.btnAddEnquiryType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddEnquiryType.TabIndex = 112
        Me.tooltipChngEnquiryType.SetToolTip(Me.btnAddEnquiryType, "Add Lead Type")
        Me.btnAddEnquiryType.UseVisualStyleBackColor = True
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
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(422, 50)
        Me.TlStrip.TabIndex = 114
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
        'frmChangeEnquiryType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(422, 140)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnRefreshEnquiryType)
        Me.Controls.Add(Me.btnAddEnquiryType)
        Me.Controls.Add(Me.txtCurType)
        Me.Controls.Add(Me.cboEnquiryType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeEnquiryType"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Lead Type"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboEnquiryType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCurType As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshEnquiryType As System.Windows.Forms.Button
    Friend WithEvents btnAddEnquiryType As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tooltipChngEnquiryType As System.Windows.Forms.ToolTip
End Class
