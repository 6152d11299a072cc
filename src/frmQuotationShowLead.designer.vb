<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotationShowLead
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tlStripShowLead = New System.Windows.Forms.ToolStrip
        Me.btnOk = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton
        Me.lblLeadList = New System.Windows.Forms.Label
        Me.grdLead = New System.Windows.Forms.DataGridView
        Me.uegbSearchQuotShowLead = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpQuotLead = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnSearchClose = New System.Windows.Forms.Button
        Me.txtSearchLeadNo = New System.Windows.Forms.TextBox
        Me.lblSearchLeadNo = New System.Windows.Forms.Label
        Me.lblSearchBy = New System.Windows.Forms.Label
        Me.lblSearchBy2 = New System.Windows.Forms.Label
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.cboSearchValue = New System.Windows.Forms.ComboBox
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox
        Me.cboSearchText = New System.Windows.Forms.ComboBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSerach = New System.Windows.Forms.Button
        Me.txtSName = New System.Windows.Forms.TextBox
        Me.lblSCustomerName = New System.Windows.Forms.Label
        Me.errShowLead = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tlStripShowLead.SuspendLayout()
        CType(Me.grdLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbSearchQuotShowLead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbSearchQuotShowLead.SuspendLayout()
        Me.uegbpQuotLead.SuspendLayout()
        CType(Me.errShowLead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlStripShowLead
        '
        Me.tlStripShowLead.BackColor = System.Drawing.Color.White
        Me.tlStripShowLead.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlStripShowLead.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tlStripShowLead.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlStripShowLead.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.tlStripShowLead.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOk, Me.btnClose, Me.btnShowSearch})
        Me.tlStripShowLead.Location = New System.Drawing.Point(0, 0)
        Me.tlStripShowLead.Name = "tlStripShowLead"
        Me.tlStripShowLead.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tlStripShowLead.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tlStripShowLead.Size = New System.Drawing.Size(837, 52)
        Me.tlStripShowLead.TabIndex = 1053
        Me.tlStripShowLead.Text = "Parameter"
        '
        'btnOk
        '
        Me.btnOk.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Image = Global.QuotationTracker.My.Resources.Resources.Ok2018
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnOk.Size = New System.Drawing.Size(46, 42)
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOk.ToolTipText = "Ok (Ctrl O)"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 40)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'btnShowSearch
        '
        Me.btnShowSearch.ForeColor = System.Drawing.Color.Black
        Me.btnShowSearch.Image = Global.QuotationTracker.My.Resources.Resources.Search2018
        Me.btnShowSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnShowSearch.Name = "btnShowSearch"
        Me.btnShowSearch.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnShowSearch.Size = New System.Drawing.Size(68, 40)
        Me.btnShowSearch.Text = "Search"
        Me.btnShowSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnShowSearch.ToolTipText = "Search (Ctrl F)"
        '
        'lblLeadList
        '
        Me.lblLeadList.AutoSize = True
        Me.lblLeadList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeadList.ForeColor = System.Drawing.Color.Black
        Me.lblLeadList.Location = New System.Drawing.Point(32, 72)
        Me.lblLeadList.Name = "lblLeadList"
        Me.lblLeadList.Size = New System.Drawing.Size(66, 16)
        Me.lblLeadList.TabIndex = 1055
        Me.lblLeadList.Text = "Lead List"
        '
        'grdLead
        '
        Me.grdLead.AllowUserToAddRows = False
        Me.grdLead.AllowUserToDeleteRows = False
        Me.grdLead.AllowUserToOrderColumns = True
        Me.grdLead.AllowUserToResizeRows = False
        Me.grdLead.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLead.BackgroundColor = System.Drawing.Color.White
        Me.grdLead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLead.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLead.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLead.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLead.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLead.EnableHeadersVisualStyles = False
        Me.grdLead.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdLead.Location = New System.Drawing.Point(32, 92)
        Me.grdLead.MultiSelect = False
        Me.grdLead.Name = "grdLead"
        Me.grdLead.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.grdLead.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLead.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLead.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLead.RowTemplate.Height = 20
        Me.grdLead.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLead.Size = New System.Drawing.Size(769, 434)
        Me.grdLead.TabIndex = 1054
        Me.grdLead.TabStop = False
        '
        'uegbSearchQuotShowLead
        '
        Me.uegbSearchQuotShowLead.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance1.FontData.Name = "Tahoma"
        Appearance1.FontData.SizeInPoints = 12.0!
        Me.uegbSearchQuotShowLead.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.uegbSearchQuotShowLead.ContentAreaAppearance = Appearance2
        Me.uegbSearchQuotShowLead.Controls.Add(Me.uegbpQuotLead)
        Me.uegbSearchQuotShowLead.ExpandedSize = New System.Drawing.Size(474, 221)
        Me.uegbSearchQuotShowLead.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.uegbSearchQuotShowLead.ExpansionIndicatorCollapsed = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        Me.uegbSearchQuotShowLead.ExpansionIndicatorExpanded = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.uegbSearchQuotShowLead.HeaderAppearance = Appearance3
        Me.uegbSearchQuotShowLead.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.uegbSearchQuotShowLead.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbSearchQuotShowLead.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbSearchQuotShowLead.HeaderExpandedAppearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.uegbSearchQuotShowLead.HeaderHotTrackingAppearance = Appearance6
        Me.uegbSearchQuotShowLead.Location = New System.Drawing.Point(182, 24)
        Me.uegbSearchQuotShowLead.Name = "uegbSearchQuotShowLead"
        Me.uegbSearchQuotShowLead.Size = New System.Drawing.Size(474, 221)
        Me.uegbSearchQuotShowLead.TabIndex = 1140
        Me.uegbSearchQuotShowLead.Text = "Search"
        Me.uegbSearchQuotShowLead.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchQuotShowLead.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchQuotShowLead.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.uegbSearchQuotShowLead.Visible = False
        '
        'uegbpQuotLead
        '
        Me.uegbpQuotLead.Controls.Add(Me.btnSearchClose)
        Me.uegbpQuotLead.Controls.Add(Me.txtSearchLeadNo)
        Me.uegbpQuotLead.Controls.Add(Me.lblSearchLeadNo)
        Me.uegbpQuotLead.Controls.Add(Me.lblSearchBy)
        Me.uegbpQuotLead.Controls.Add(Me.lblSearchBy2)
        Me.uegbpQuotLead.Controls.Add(Me.txtSearchValue)
        Me.uegbpQuotLead.Controls.Add(Me.cboSearchValue)
        Me.uegbpQuotLead.Controls.Add(Me.cboSearchCombo)
        Me.uegbpQuotLead.Controls.Add(Me.cboSearchText)
        Me.uegbpQuotLead.Controls.Add(Me.btnShowAll)
        Me.uegbpQuotLead.Controls.Add(Me.btnSerach)
        Me.uegbpQuotLead.Controls.Add(Me.txtSName)
        Me.uegbpQuotLead.Controls.Add(Me.lblSCustomerName)
        Me.uegbpQuotLead.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uegbpQuotLead.Location = New System.Drawing.Point(3, 26)
        Me.uegbpQuotLead.Name = "uegbpQuotLead"
        Me.uegbpQuotLead.Size = New System.Drawing.Size(468, 192)
        Me.uegbpQuotLead.TabIndex = 0
        '
        'btnSearchClose
        '
        Me.btnSearchClose.AutoSize = True
        Me.btnSearchClose.FlatAppearance.BorderSize = 0
        Me.btnSearchClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearchClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnSearchClose.ForeColor = System.Drawing.Color.Black
        Me.btnSearchClose.Location = New System.Drawing.Point(427, 3)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 608
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'txtSearchLeadNo
        '
        Me.txtSearchLeadNo.BackColor = System.Drawing.Color.White
        Me.txtSearchLeadNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchLeadNo.ForeColor = System.Drawing.Color.Black
        Me.txtSearchLeadNo.Location = New System.Drawing.Point(98, 15)
        Me.txtSearchLeadNo.MaxLength = 50
        Me.txtSearchLeadNo.Name = "txtSearchLeadNo"
        Me.txtSearchLeadNo.Size = New System.Drawing.Size(157, 23)
        Me.txtSearchLeadNo.TabIndex = 57
        '
        'lblSearchLeadNo
        '
        Me.lblSearchLeadNo.AutoSize = True
        Me.lblSearchLeadNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchLeadNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchLeadNo.Location = New System.Drawing.Point(15, 18)
        Me.lblSearchLeadNo.Name = "lblSearchLeadNo"
        Me.lblSearchLeadNo.Size = New System.Drawing.Size(58, 16)
        Me.lblSearchLeadNo.TabIndex = 56
        Me.lblSearchLeadNo.Text = "Lead No."
        '
        'lblSearchBy
        '
        Me.lblSearchBy.AutoSize = True
        Me.lblSearchBy.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchBy.ForeColor = System.Drawing.Color.Black
        Me.lblSearchBy.Location = New System.Drawing.Point(14, 77)
        Me.lblSearchBy.Name = "lblSearchBy"
        Me.lblSearchBy.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchBy.TabIndex = 55
        Me.lblSearchBy.Text = "By Text"
        '
        'lblSearchBy2
        '
        Me.lblSearchBy2.AutoSize = True
        Me.lblSearchBy2.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchBy2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchBy2.ForeColor = System.Drawing.Color.Black
        Me.lblSearchBy2.Location = New System.Drawing.Point(14, 107)
        Me.lblSearchBy2.Name = "lblSearchBy2"
        Me.lblSearchBy2.Size = New System.Drawing.Size(83, 16)
        Me.lblSearchBy2.TabIndex = 54
        Me.lblSearchBy2.Text = "By Dropdown"
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(261, 73)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(162, 23)
        Me.txtSearchValue.TabIndex = 53
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(261, 103)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(162, 24)
        Me.cboSearchValue.TabIndex = 52
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(98, 103)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(157, 24)
        Me.cboSearchCombo.TabIndex = 51
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(98, 73)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(157, 24)
        Me.cboSearchText.TabIndex = 50
        '
        'btnShowAll
        '
        Me.btnShowAll.AutoSize = True
        Me.btnShowAll.BackColor = System.Drawing.Color.White
        Me.btnShowAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnShowAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAll.ForeColor = System.Drawing.Color.Black
        Me.btnShowAll.Location = New System.Drawing.Point(18, 146)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 28)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'btnSerach
        '
        Me.btnSerach.AutoSize = True
        Me.btnSerach.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSerach.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSerach.FlatAppearance.BorderSize = 0
        Me.btnSerach.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSerach.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSerach.ForeColor = System.Drawing.Color.White
        Me.btnSerach.Location = New System.Drawing.Point(348, 146)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 28)
        Me.btnSerach.TabIndex = 14
        Me.btnSerach.Text = "Search"
        Me.btnSerach.UseVisualStyleBackColor = False
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(98, 44)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(325, 23)
        Me.txtSName.TabIndex = 12
        '
        'lblSCustomerName
        '
        Me.lblSCustomerName.AutoSize = True
        Me.lblSCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCustomerName.Location = New System.Drawing.Point(15, 47)
        Me.lblSCustomerName.Name = "lblSCustomerName"
        Me.lblSCustomerName.Size = New System.Drawing.Size(41, 16)
        Me.lblSCustomerName.TabIndex = 1
        Me.lblSCustomerName.Text = "Name"
        '
        'errShowLead
        '
        Me.errShowLead.ContainerControl = Me
        '
        'frmQuotationShowLead
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(837, 558)
        Me.Controls.Add(Me.uegbSearchQuotShowLead)
        Me.Controls.Add(Me.lblLeadList)
        Me.Controls.Add(Me.grdLead)
        Me.Controls.Add(Me.tlStripShowLead)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuotationShowLead"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link Quotation Lead"
        Me.tlStripShowLead.ResumeLayout(False)
        Me.tlStripShowLead.PerformLayout()
        CType(Me.grdLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbSearchQuotShowLead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbSearchQuotShowLead.ResumeLayout(False)
        Me.uegbpQuotLead.ResumeLayout(False)
        Me.uegbpQuotLead.PerformLayout()
        CType(Me.errShowLead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlStripShowLead As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLeadList As System.Windows.Forms.Label
    Friend WithEvents grdLead As System.Windows.Forms.DataGridView
    Friend WithEvents uegbSearchQuotShowLead As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpQuotLead As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblSearchBy As System.Windows.Forms.Label
    Friend WithEvents lblSearchBy2 As System.Windows.Forms.Label
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSerach As System.Windows.Forms.Button
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents lblSCustomerName As System.Windows.Forms.Label
    Friend WithEvents errShowLead As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtSearchLeadNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchLeadNo As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
End Class
