<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupAttacment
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
        Me.components = New System.ComponentModel.Container
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpAttchement = New System.Windows.Forms.DateTimePicker
        Me.lbldate = New System.Windows.Forms.Label
        Me.lblAttcombo = New System.Windows.Forms.Label
        Me.btnOpenDialogBox = New System.Windows.Forms.Button
        Me.cboAttachmentType = New System.Windows.Forms.ComboBox
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtAttachRemarks = New System.Windows.Forms.TextBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnRefreshLinkType = New System.Windows.Forms.Button
        Me.btnAddLinkType = New System.Windows.Forms.Button
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipFollowupAtt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblNotesCount = New System.Windows.Forms.Label
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "File Name*"
        '
        'dtpAttchement
        '
        Me.dtpAttchement.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAttchement.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAttchement.Location = New System.Drawing.Point(125, 75)
        Me.dtpAttchement.Name = "dtpAttchement"
        Me.dtpAttchement.Size = New System.Drawing.Size(110, 23)
        Me.dtpAttchement.TabIndex = 1
        Me.tooltipFollowupAtt.SetToolTip(Me.dtpAttchement, "Attachment Date")
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.BackColor = System.Drawing.Color.Transparent
        Me.lbldate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldate.Location = New System.Drawing.Point(19, 78)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(34, 16)
        Me.lbldate.TabIndex = 28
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
        Me.lblAttcombo.TabIndex = 29
        Me.lblAttcombo.Text = "Document Type"
        '
        'btnOpenDialogBox
        '
        Me.btnOpenDialogBox.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.bFolder2018
        Me.btnOpenDialogBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenDialogBox.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnOpenDialogBox.FlatAppearance.BorderSize = 0
        Me.btnOpenDialogBox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnOpenDialogBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenDialogBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenDialogBox.Location = New System.Drawing.Point(375, 135)
        Me.btnOpenDialogBox.Name = "btnOpenDialogBox"
        Me.btnOpenDialogBox.Size = New System.Drawing.Size(20, 20)
        Me.btnOpenDialogBox.TabIndex = 6
        Me.tooltipFollowupAtt.SetToolTip(Me.btnOpenDialogBox, "Browse File")
        Me.btnOpenDialogBox.UseVisualStyleBackColor = True
        '
        'cboAttachmentType
        '
        Me.cboAttachmentType.BackColor = System.Drawing.Color.White
        Me.cboAttachmentType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttachmentType.ForeColor = System.Drawing.Color.Black
        Me.cboAttachmentType.FormattingEnabled = True
        Me.cboAttachmentType.Location = New System.Drawing.Point(125, 103)
        Me.cboAttachmentType.Name = "cboAttachmentType"
        Me.cboAttachmentType.Size = New System.Drawing.Size(242, 24)
        Me.cboAttachmentType.TabIndex = 2
        Me.tooltipFollowupAtt.SetToolTip(Me.cboAttachmentType, "Document Type")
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
        Me.txtFileName.Size = New System.Drawing.Size(242, 23)
        Me.txtFileName.TabIndex = 5
        Me.tooltipFollowupAtt.SetToolTip(Me.txtFileName, "Enter File Name")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(19, 176)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblRemarks.TabIndex = 30
        Me.lblRemarks.Text = "Notes"
        '
        'txtAttachRemarks
        '
        Me.txtAttachRemarks.BackColor = System.Drawing.Color.White
        Me.txtAttachRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttachRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtAttachRemarks.Location = New System.Drawing.Point(125, 164)
        Me.txtAttachRemarks.MaxLength = 1000
        Me.txtAttachRemarks.Multiline = True
        Me.txtAttachRemarks.Name = "txtAttachRemarks"
        Me.txtAttachRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAttachRemarks.Size = New System.Drawing.Size(295, 134)
        Me.txtAttachRemarks.TabIndex = 7
        Me.tooltipFollowupAtt.SetToolTip(Me.txtAttachRemarks, "Enter Remarks")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'btnRefreshLinkType
        '
        Me.btnRefreshLinkType.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.bRefresh2018
        Me.btnRefreshLinkType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshLinkType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshLinkType.FlatAppearance.BorderSize = 0
        Me.btnRefreshLinkType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshLinkType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshLinkType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshLinkType.Location = New System.Drawing.Point(401, 108)
        Me.btnRefreshLinkType.Name = "btnRefreshLinkType"
        Me.btnRefreshLinkType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshLinkType.TabIndex = 4
        Me.tooltipFollowupAtt.SetToolTip(Me.btnRefreshLinkType, "Refresh Document Type List")
        Me.btnRefreshLinkType.UseVisualStyleBackColor = True
        '
        'btnAddLinkType
        '
        Me.btnAddLinkType.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.bAdd2018
        Me.btnAddLinkType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddLinkType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddLinkType.FlatAppearance.BorderSize = 0
        Me.btnAddLinkType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddLinkType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLinkType.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddLinkType.Location = New System.Drawing.Point(375, 107)
        Me.btnAddLinkType.Name = "btnAddLinkType"
        Me.btnAddLinkType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddLinkType.TabIndex = 3
        Me.tooltipFollowupAtt.SetToolTip(Me.btnAddLinkType, "Add Document Type")
        Me.btnAddLinkType.UseVisualStyleBackColor = True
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
        Me.TlStrip.Size = New System.Drawing.Size(449, 52)
        Me.TlStrip.TabIndex = 116
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = Global.QuotationTracker.My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(60, 42)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Save (Ctrl S)"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 40)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'tooltipFollowupAtt
        '
        Me.tooltipFollowupAtt.ForeColor = System.Drawing.Color.Black
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(122, 311)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(301, 18)
        Me.lblNotesCount.TabIndex = 129
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFollowupAttacment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(449, 350)
        Me.Controls.Add(Me.lblNotesCount)
        Me.Controls.Add(Me.cboAttachmentType)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtAttachRemarks)
        Me.Controls.Add(Me.btnRefreshLinkType)
        Me.Controls.Add(Me.dtpAttchement)
        Me.Controls.Add(Me.btnOpenDialogBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnAddLinkType)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.lblAttcombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupAttacment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Followup Attachment"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpAttchement As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents lblAttcombo As System.Windows.Forms.Label
    Friend WithEvents btnOpenDialogBox As System.Windows.Forms.Button
    Friend WithEvents cboAttachmentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtAttachRemarks As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnRefreshLinkType As System.Windows.Forms.Button
    Friend WithEvents btnAddLinkType As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tooltipFollowupAtt As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label
End Class
