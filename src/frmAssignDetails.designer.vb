<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignDetails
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.utpcDetails = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.lblReason = New System.Windows.Forms.Label
        Me.btnRefreshTeam = New System.Windows.Forms.Button
        Me.lblAssignDetails = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.cboTeam = New System.Windows.Forms.ComboBox
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.btnAddTeam = New System.Windows.Forms.Button
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.btnRefreshEmployee = New System.Windows.Forms.Button
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkEmployeeSMS = New System.Windows.Forms.CheckBox
        Me.chkEmployeeMail = New System.Windows.Forms.CheckBox
        Me.lblNotifyEmployee = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipAssignDetails = New System.Windows.Forms.ToolTip(Me.components)
        Me.errAssignDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.utcAssignDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.utpcDetails.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.TlStrip.SuspendLayout()
        CType(Me.errAssignDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcAssignDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcAssignDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcDetails
        '
        Me.utpcDetails.Controls.Add(Me.txtReason)
        Me.utpcDetails.Controls.Add(Me.lblReason)
        Me.utpcDetails.Controls.Add(Me.btnRefreshTeam)
        Me.utpcDetails.Controls.Add(Me.lblAssignDetails)
        Me.utpcDetails.Controls.Add(Me.lblTeam)
        Me.utpcDetails.Controls.Add(Me.cboEmployee)
        Me.utpcDetails.Controls.Add(Me.cboTeam)
        Me.utpcDetails.Controls.Add(Me.btnAddEmployee)
        Me.utpcDetails.Controls.Add(Me.btnAddTeam)
        Me.utpcDetails.Controls.Add(Me.lblAssignTo)
        Me.utpcDetails.Controls.Add(Me.btnRefreshEmployee)
        Me.utpcDetails.Location = New System.Drawing.Point(1, 24)
        Me.utpcDetails.Name = "utpcDetails"
        Me.utpcDetails.Size = New System.Drawing.Size(703, 294)
        '
        'txtReason
        '
        Me.txtReason.BackColor = System.Drawing.Color.White
        Me.txtReason.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.ForeColor = System.Drawing.Color.Black
        Me.txtReason.Location = New System.Drawing.Point(157, 126)
        Me.txtReason.MaxLength = 100
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReason.Size = New System.Drawing.Size(382, 96)
        Me.txtReason.TabIndex = 6
        Me.tooltipAssignDetails.SetToolTip(Me.txtReason, "Please add Reason.")
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.BackColor = System.Drawing.Color.Transparent
        Me.lblReason.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReason.Location = New System.Drawing.Point(33, 147)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(62, 16)
        Me.lblReason.TabIndex = 1096
        Me.lblReason.Text = "Reason *"
        '
        'btnRefreshTeam
        '
        Me.btnRefreshTeam.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshTeam.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshTeam.FlatAppearance.BorderSize = 0
        Me.btnRefreshTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshTeam.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshTeam.Location = New System.Drawing.Point(520, 60)
        Me.btnRefreshTeam.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefreshTeam.Name = "btnRefreshTeam"
        Me.btnRefreshTeam.Size = New System.Drawing.Size(19, 20)
        Me.btnRefreshTeam.TabIndex = 2
        Me.tooltipAssignDetails.SetToolTip(Me.btnRefreshTeam, "Click to Refresh Team")
        Me.btnRefreshTeam.UseVisualStyleBackColor = True
        '
        'lblAssignDetails
        '
        Me.lblAssignDetails.AutoSize = True
        Me.lblAssignDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignDetails.Location = New System.Drawing.Point(11, 21)
        Me.lblAssignDetails.Name = "lblAssignDetails"
        Me.lblAssignDetails.Size = New System.Drawing.Size(99, 16)
        Me.lblAssignDetails.TabIndex = 1094
        Me.lblAssignDetails.Text = "Assign Details"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(33, 61)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(53, 16)
        Me.lblTeam.TabIndex = 37
        Me.lblTeam.Text = "Team *"
        '
        'cboEmployee
        '
        Me.cboEmployee.BackColor = System.Drawing.Color.White
        Me.cboEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(157, 92)
        Me.cboEmployee.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(318, 24)
        Me.cboEmployee.TabIndex = 3
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.White
        Me.cboTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(157, 58)
        Me.cboTeam.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(318, 24)
        Me.cboTeam.TabIndex = 0
        Me.tooltipAssignDetails.SetToolTip(Me.cboTeam, "Please select Team from list")
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddEmployee.FlatAppearance.BorderSize = 0
        Me.btnAddEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddEmployee.Location = New System.Drawing.Point(488, 97)
        Me.btnAddEmployee.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(19, 20)
        Me.btnAddEmployee.TabIndex = 4
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'btnAddTeam
        '
        Me.btnAddTeam.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddTeam.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddTeam.FlatAppearance.BorderSize = 0
        Me.btnAddTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTeam.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddTeam.Location = New System.Drawing.Point(488, 60)
        Me.btnAddTeam.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(19, 20)
        Me.btnAddTeam.TabIndex = 1
        Me.tooltipAssignDetails.SetToolTip(Me.btnAddTeam, "Click to Add Team")
        Me.btnAddTeam.UseVisualStyleBackColor = True
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignTo.Location = New System.Drawing.Point(33, 98)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(76, 16)
        Me.lblAssignTo.TabIndex = 32
        Me.lblAssignTo.Text = "Assgin To *"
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
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(520, 97)
        Me.btnRefreshEmployee.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(19, 20)
        Me.btnRefreshEmployee.TabIndex = 5
        Me.btnRefreshEmployee.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkEmployeeSMS)
        Me.UltraTabPageControl1.Controls.Add(Me.chkEmployeeMail)
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotifyEmployee)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(703, 294)
        '
        'chkEmployeeSMS
        '
        Me.chkEmployeeSMS.AutoSize = True
        Me.chkEmployeeSMS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmployeeSMS.Location = New System.Drawing.Point(36, 63)
        Me.chkEmployeeSMS.Name = "chkEmployeeSMS"
        Me.chkEmployeeSMS.Size = New System.Drawing.Size(53, 20)
        Me.chkEmployeeSMS.TabIndex = 7
        Me.chkEmployeeSMS.Text = "SMS"
        Me.chkEmployeeSMS.UseVisualStyleBackColor = True
        '
        'chkEmployeeMail
        '
        Me.chkEmployeeMail.AutoSize = True
        Me.chkEmployeeMail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmployeeMail.Location = New System.Drawing.Point(36, 89)
        Me.chkEmployeeMail.Name = "chkEmployeeMail"
        Me.chkEmployeeMail.Size = New System.Drawing.Size(58, 20)
        Me.chkEmployeeMail.TabIndex = 8
        Me.chkEmployeeMail.Text = "Email"
        Me.chkEmployeeMail.UseVisualStyleBackColor = True
        '
        'lblNotifyEmployee
        '
        Me.lblNotifyEmployee.AutoSize = True
        Me.lblNotifyEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotifyEmployee.Location = New System.Drawing.Point(36, 35)
        Me.lblNotifyEmployee.Name = "lblNotifyEmployee"
        Me.lblNotifyEmployee.Size = New System.Drawing.Size(69, 16)
        Me.lblNotifyEmployee.TabIndex = 66479
        Me.lblNotifyEmployee.Text = "Employee"
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(794, 55)
        Me.TlStrip.TabIndex = 33
        '
        'btnSave
        '
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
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
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 41)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'tooltipAssignDetails
        '
        Me.tooltipAssignDetails.ForeColor = System.Drawing.Color.Black
        '
        'errAssignDetails
        '
        Me.errAssignDetails.ContainerControl = Me
        '
        'utcAssignDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utcAssignDetails.ActiveTabAppearance = Appearance1
        Me.utcAssignDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.utcAssignDetails.Appearance = Appearance4
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.utcAssignDetails.ClientAreaAppearance = Appearance2
        Me.utcAssignDetails.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcAssignDetails.Controls.Add(Me.utpcDetails)
        Me.utcAssignDetails.Controls.Add(Me.UltraTabPageControl1)
        Me.utcAssignDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance3.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcAssignDetails.HotTrackAppearance = Appearance3
        Me.utcAssignDetails.Location = New System.Drawing.Point(30, 80)
        Me.utcAssignDetails.Name = "utcAssignDetails"
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.utcAssignDetails.SelectedTabAppearance = Appearance6
        Me.utcAssignDetails.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcAssignDetails.Size = New System.Drawing.Size(705, 319)
        Me.utcAssignDetails.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance7.BackColor = System.Drawing.Color.White
        Me.utcAssignDetails.TabHeaderAreaAppearance = Appearance7
        Me.utcAssignDetails.TabIndex = 38
        Me.utcAssignDetails.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcAssignDetails.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab2.FixedWidth = 100
        UltraTab2.Key = "Details"
        UltraTab2.TabPage = Me.utpcDetails
        UltraTab2.Text = "Details"
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "Notify"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Notify"
        UltraTab1.ToolTipText = "Notify Employee"
        Me.utcAssignDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1})
        Me.utcAssignDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(703, 294)
        '
        'frmAssignDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(794, 424)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.utcAssignDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAssignDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assign Details"
        Me.utpcDetails.ResumeLayout(False)
        Me.utpcDetails.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errAssignDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcAssignDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcAssignDetails.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshTeam As System.Windows.Forms.Button
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddTeam As System.Windows.Forms.Button
    Friend WithEvents tooltipAssignDetails As System.Windows.Forms.ToolTip
    Friend WithEvents errAssignDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents utcAssignDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcDetails As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblAssignDetails As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkEmployeeSMS As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmployeeMail As System.Windows.Forms.CheckBox
    Friend WithEvents lblNotifyEmployee As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents lblReason As System.Windows.Forms.Label
End Class
