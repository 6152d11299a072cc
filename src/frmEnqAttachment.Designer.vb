<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnqAttachment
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
        Me.cboAttachmentType = New System.Windows.Forms.ComboBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.txtAttachRemarks = New System.Windows.Forms.TextBox
        Me.btnRefreshAttType = New System.Windows.Forms.Button
        Me.dtpAttchement = New System.Windows.Forms.DateTimePicker
        Me.btnOpenDialogBox = New System.Windows.Forms.Button
        Me.lblFileName = New System.Windows.Forms.Label
        Me.btnAddAtt = New System.Windows.Forms.Button
        Me.lbldate = New System.Windows.Forms.Label
        Me.lblAttcombo = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnOK = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.epEnqAtt = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblNotesCount = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.epEnqAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboAttachmentType
        '
        Me.cboAttachmentType.BackColor = System.Drawing.Color.White
        Me.cboAttachmentType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttachmentType.ForeColor = System.Drawing.Color.Black
        Me.cboAttachmentType.FormattingEnabled = True
        Me.cboAttachmentType.Location = New System.Drawing.Point(125, 103)
        Me.cboAttachmentType.Name = "cboAttachmentType"
        Me.cboAttachmentType.Size = New System.Drawing.Size(252, 24)
        Me.cboAttachmentType.TabIndex = 2
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(19, 165)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblRemarks.TabIndex = 123
        Me.lblRemarks.Text = "Notes"
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.Color.Gainsboro
        Me.txtFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.ForeColor = System.Drawing.Color.Black
        Me.txtFileName.Location = New System.Drawing.Point(125, 134)
        Me.txtFileName.MaxLength = 255
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(252, 23)
        Me.txtFileName.TabIndex = 5
        '
        'txtAttachRemarks
        '
        Me.txtAttachRemarks.BackColor = System.Drawing.Color.White
        Me.txtAttachRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttachRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtAttachRemarks.Location = New System.Drawing.Point(125, 163)
        Me.txtAttachRemarks.MaxLength = 1000
        Me.txtAttachRemarks.Multiline = True
        Me.txtAttachRemarks.Name = "txtAttachRemarks"
        Me.txtAttachRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAttachRemarks.Size = New System.Drawing.Size(299, 127)
        Me.txtAttachRemarks.TabIndex = 7
        '
        'btnRefreshAttType
        '
        Me.btnRefreshAttType.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshAttType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshAttType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshAttType.FlatAppearance.BorderSize = 0
        Me.btnRefreshAttType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshAttType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshAttType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshAttType.Location = New System.Drawing.Point(409, 107)
        Me.btnRefreshAttType.Name = "btnRefreshAttType"
        Me.btnRefreshAttType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshAttType.TabIndex = 4
        Me.btnRefreshAttType.UseVisualStyleBackColor = True
        '
        'dtpAttchement
        '
        Me.dtpAttchement.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAttchement.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAttchement.Location = New System.Drawing.Point(125, 75)
        Me.dtpAttchement.Name = "dtpAttchement"
        Me.dtpAttchement.Size = New System.Drawing.Size(97, 23)
        Me.dtpAttchement.TabIndex = 1
        '
        'btnOpenDialogBox
        '
        Me.btnOpenDialogBox.BackgroundImage = My.Resources.Resources.bFolder2018
        Me.btnOpenDialogBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenDialogBox.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnOpenDialogBox.FlatAppearance.BorderSize = 0
        Me.btnOpenDialogBox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnOpenDialogBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenDialogBox.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btnOpenDialogBox.Location = New System.Drawing.Point(384, 135)
        Me.btnOpenDialogBox.Name = "btnOpenDialogBox"
        Me.btnOpenDialogBox.Size = New System.Drawing.Size(20, 20)
        Me.btnOpenDialogBox.TabIndex = 6
        Me.btnOpenDialogBox.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(19, 136)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(73, 16)
        Me.lblFileName.TabIndex = 124
        Me.lblFileName.Text = "File Name*"
        '
        'btnAddAtt
        '
        Me.btnAddAtt.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddAtt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddAtt.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddAtt.FlatAppearance.BorderSize = 0
        Me.btnAddAtt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddAtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAtt.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddAtt.Location = New System.Drawing.Point(385, 107)
        Me.btnAddAtt.Name = "btnAddAtt"
        Me.btnAddAtt.Size = New System.Drawing.Size(16, 16)
        Me.btnAddAtt.TabIndex = 3
        Me.btnAddAtt.UseVisualStyleBackColor = True
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.BackColor = System.Drawing.Color.Transparent
        Me.lbldate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldate.Location = New System.Drawing.Point(19, 80)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(34, 16)
        Me.lbldate.TabIndex = 121
        Me.lbldate.Text = "Date"
        '
        'lblAttcombo
        '
        Me.lblAttcombo.AutoSize = True
        Me.lblAttcombo.BackColor = System.Drawing.Color.Transparent
        Me.lblAttcombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttcombo.Location = New System.Drawing.Point(19, 107)
        Me.lblAttcombo.Name = "lblAttcombo"
        Me.lblAttcombo.Size = New System.Drawing.Size(97, 16)
        Me.lblAttcombo.TabIndex = 122
        Me.lblAttcombo.Text = "Document Type"
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOK, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(449, 50)
        Me.TlStrip.TabIndex = 127
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = My.Resources.Resources.Ok2018
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnOK.Size = New System.Drawing.Size(47, 40)
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOK.ToolTipText = "OK (Ctrl O)"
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
        'epEnqAtt
        '
        Me.epEnqAtt.ContainerControl = Me
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(122, 298)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(301, 18)
        Me.lblNotesCount.TabIndex = 128
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEnqAttachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(449, 345)
        Me.Controls.Add(Me.lblNotesCount)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.cboAttachmentType)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtAttachRemarks)
        Me.Controls.Add(Me.btnRefreshAttType)
        Me.Controls.Add(Me.dtpAttchement)
        Me.Controls.Add(Me.btnOpenDialogBox)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.btnAddAtt)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.lblAttcombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnqAttachment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lead Attachment"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.epEnqAtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboAttachmentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtAttachRemarks As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshAttType As System.Windows.Forms.Button
    Friend WithEvents dtpAttchement As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOpenDialogBox As System.Windows.Forms.Button
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents btnAddAtt As System.Windows.Forms.Button
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents lblAttcombo As System.Windows.Forms.Label
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epEnqAtt As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label
End Class
