<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssgin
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
        Dim Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 = New Infragistics.Win.Appearance
        Dim Appearance2 = New Infragistics.Win.Appearance
        Dim Appearance3 = New Infragistics.Win.Appearance
        Dim Appearance4 = New Infragistics.Win.Appearance
        Dim Appearance6 = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.grdAssginEnquiry = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.toolstripMoreDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MoreDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.lblNoOFEnquiries = New System.Windows.Forms.Label
        Me.txtNoOfEnquiry = New System.Windows.Forms.TextBox
        Me.ErrAssignEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ultragrpSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnSearchClose = New System.Windows.Forms.Button
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.cboSearchValue = New System.Windows.Forms.ComboBox
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox
        Me.cboSearchText = New System.Windows.Forms.ComboBox
        Me.lblSearchCombo = New System.Windows.Forms.Label
        Me.lblSearchText = New System.Windows.Forms.Label
        Me.txtCusName = New System.Windows.Forms.TextBox
        Me.lblCustomername = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnRefreshEmployee = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.tooltipAssign = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkbxSelectAll = New System.Windows.Forms.CheckBox
        Me.TlStrip.SuspendLayout()
        CType(Me.grdAssginEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolstripMoreDetail.SuspendLayout()
        CType(Me.ErrAssignEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultragrpSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultragrpSearch.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnClose, Me.btnShowSearch, Me.tspIcon, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1062, 53)
        Me.TlStrip.TabIndex = 22
        '
        'btnNew
        '
        Me.btnNew.Image = Global.QuotationTracker.My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(56, 43)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.ToolTipText = "New (Ctrl N)"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.QuotationTracker.My.Resources.Resources.Assign2022
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(65, 40)
        Me.btnSave.Text = "Assign"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Assign (Ctrl S)"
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
        'btnShowSearch
        '
        Me.btnShowSearch.Image = Global.QuotationTracker.My.Resources.Resources.Search2018
        Me.btnShowSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnShowSearch.Name = "btnShowSearch"
        Me.btnShowSearch.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnShowSearch.Size = New System.Drawing.Size(68, 41)
        Me.btnShowSearch.Text = "Search"
        Me.btnShowSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnShowSearch.ToolTipText = "Search (Ctrl F)"
        '
        'tspIcon
        '
        Me.tspIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tspIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspIcon.Image = Global.QuotationTracker.My.Resources.Resources.OrgMenu2018a
        Me.tspIcon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Size = New System.Drawing.Size(22, 41)
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(60, 41)
        Me.tsptitle.Text = "Assign"
        '
        'grdAssginEnquiry
        '
        Me.grdAssginEnquiry.AllowUserToAddRows = False
        Me.grdAssginEnquiry.AllowUserToDeleteRows = False
        Me.grdAssginEnquiry.AllowUserToOrderColumns = True
        Me.grdAssginEnquiry.AllowUserToResizeRows = False
        Me.grdAssginEnquiry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAssginEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdAssginEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAssginEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAssginEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAssginEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAssginEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAssginEnquiry.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.grdAssginEnquiry.EnableHeadersVisualStyles = False
        Me.grdAssginEnquiry.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdAssginEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdAssginEnquiry.Location = New System.Drawing.Point(33, 94)
        Me.grdAssginEnquiry.MultiSelect = False
        Me.grdAssginEnquiry.Name = "grdAssginEnquiry"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAssginEnquiry.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAssginEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAssginEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAssginEnquiry.RowTemplate.Height = 20
        Me.grdAssginEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAssginEnquiry.Size = New System.Drawing.Size(1003, 452)
        Me.grdAssginEnquiry.TabIndex = 5
        Me.grdAssginEnquiry.TabStop = False
        '
        'Column1
        '
        Me.Column1.FalseValue = "False"
        Me.Column1.HeaderText = "Select"
        Me.Column1.Name = "Column1"
        Me.Column1.TrueValue = "True"
        '
        'toolstripMoreDetail
        '
        Me.toolstripMoreDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoreDetailsToolStripMenuItem})
        Me.toolstripMoreDetail.Name = "toolstripMoreDetail"
        Me.toolstripMoreDetail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMoreDetail.Size = New System.Drawing.Size(141, 26)
        Me.toolstripMoreDetail.Text = "More Details"
        '
        'MoreDetailsToolStripMenuItem
        '
        Me.MoreDetailsToolStripMenuItem.Name = "MoreDetailsToolStripMenuItem"
        Me.MoreDetailsToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.MoreDetailsToolStripMenuItem.Text = "More Details"
        '
        'cboEmployee
        '
        Me.cboEmployee.BackColor = System.Drawing.Color.White
        Me.cboEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(715, 121)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(241, 24)
        Me.cboEmployee.TabIndex = 0
        Me.tooltipAssign.SetToolTip(Me.cboEmployee, "Select Employee Name")
        Me.cboEmployee.Visible = False
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignTo.Location = New System.Drawing.Point(577, 124)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(76, 16)
        Me.lblAssignTo.TabIndex = 28
        Me.lblAssignTo.Text = "Assgin To *"
        Me.lblAssignTo.Visible = False
        '
        'lblNoOFEnquiries
        '
        Me.lblNoOFEnquiries.AutoSize = True
        Me.lblNoOFEnquiries.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOFEnquiries.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoOFEnquiries.Location = New System.Drawing.Point(576, 155)
        Me.lblNoOFEnquiries.Name = "lblNoOFEnquiries"
        Me.lblNoOFEnquiries.Size = New System.Drawing.Size(108, 16)
        Me.lblNoOFEnquiries.TabIndex = 29
        Me.lblNoOFEnquiries.Text = "Total no. of leads"
        Me.lblNoOFEnquiries.Visible = False
        '
        'txtNoOfEnquiry
        '
        Me.txtNoOfEnquiry.BackColor = System.Drawing.Color.White
        Me.txtNoOfEnquiry.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoOfEnquiry.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfEnquiry.Location = New System.Drawing.Point(715, 152)
        Me.txtNoOfEnquiry.Name = "txtNoOfEnquiry"
        Me.txtNoOfEnquiry.ReadOnly = True
        Me.txtNoOfEnquiry.Size = New System.Drawing.Size(301, 23)
        Me.txtNoOfEnquiry.TabIndex = 3
        Me.tooltipAssign.SetToolTip(Me.txtNoOfEnquiry, "Total numbers of Leads assign to selected employee")
        Me.txtNoOfEnquiry.Visible = False
        '
        'ErrAssignEnquiry
        '
        Me.ErrAssignEnquiry.ContainerControl = Me
        '
        'ultragrpSearch
        '
        Appearance.BackColor = System.Drawing.Color.White
        Appearance.BackColor2 = System.Drawing.Color.White
        Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance.FontData.Name = "Tahoma"
        Appearance.FontData.SizeInPoints = 12.0!
        Me.ultragrpSearch.Appearance = Appearance
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ultragrpSearch.ContentAreaAppearance = Appearance1
        Me.ultragrpSearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultragrpSearch.ExpandedSize = New System.Drawing.Size(473, 185)
        Me.ultragrpSearch.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.ultragrpSearch.ExpansionIndicatorCollapsed = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        Me.ultragrpSearch.ExpansionIndicatorExpanded = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.ultragrpSearch.HeaderAppearance = Appearance3
        Me.ultragrpSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4Thick
        Me.ultragrpSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.ultragrpSearch.HeaderCollapsedAppearance = Appearance2
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.ultragrpSearch.HeaderExpandedAppearance = Appearance4
        Appearance6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ultragrpSearch.HeaderHotTrackingAppearance = Appearance6
        Me.ultragrpSearch.Location = New System.Drawing.Point(384, 12)
        Me.ultragrpSearch.Name = "ultragrpSearch"
        Me.ultragrpSearch.Size = New System.Drawing.Size(473, 185)
        Me.ultragrpSearch.TabIndex = 3
        Me.ultragrpSearch.Text = "Search"
        Me.ultragrpSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrpSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrpSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.ultragrpSearch.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtCusName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblCustomername)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(467, 156)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'btnSearchClose
        '
        Me.btnSearchClose.AutoSize = True
        Me.btnSearchClose.FlatAppearance.BorderSize = 0
        Me.btnSearchClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearchClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnSearchClose.ForeColor = System.Drawing.Color.Black
        Me.btnSearchClose.Location = New System.Drawing.Point(429, 6)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 20
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(250, 39)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(161, 23)
        Me.txtSearchValue.TabIndex = 2
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(250, 67)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(161, 24)
        Me.cboSearchValue.TabIndex = 4
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(109, 67)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchCombo.TabIndex = 3
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(109, 38)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchText.TabIndex = 1
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(25, 70)
        Me.lblSearchCombo.Name = "lblSearchCombo"
        Me.lblSearchCombo.Size = New System.Drawing.Size(83, 16)
        Me.lblSearchCombo.TabIndex = 19
        Me.lblSearchCombo.Text = "By Dropdown"
        '
        'lblSearchText
        '
        Me.lblSearchText.AutoSize = True
        Me.lblSearchText.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchText.Location = New System.Drawing.Point(25, 42)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 18
        Me.lblSearchText.Text = "By Text"
        '
        'txtCusName
        '
        Me.txtCusName.BackColor = System.Drawing.Color.White
        Me.txtCusName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusName.ForeColor = System.Drawing.Color.Black
        Me.txtCusName.Location = New System.Drawing.Point(109, 10)
        Me.txtCusName.MaxLength = 100
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(302, 23)
        Me.txtCusName.TabIndex = 0
        Me.tooltipAssign.SetToolTip(Me.txtCusName, "Enter Customer Name")
        '
        'lblCustomername
        '
        Me.lblCustomername.AutoSize = True
        Me.lblCustomername.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomername.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomername.Location = New System.Drawing.Point(25, 13)
        Me.lblCustomername.Name = "lblCustomername"
        Me.lblCustomername.Size = New System.Drawing.Size(41, 16)
        Me.lblCustomername.TabIndex = 8
        Me.lblCustomername.Text = "Name"
        '
        'btnShowAll
        '
        Me.btnShowAll.AutoSize = True
        Me.btnShowAll.BackColor = System.Drawing.Color.White
        Me.btnShowAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAll.ForeColor = System.Drawing.Color.Black
        Me.btnShowAll.Location = New System.Drawing.Point(28, 110)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(70, 28)
        Me.btnShowAll.TabIndex = 6
        Me.btnShowAll.Text = "Show All"
        Me.tooltipAssign.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.AutoSize = True
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(352, 110)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(68, 28)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "Search"
        Me.tooltipAssign.SetToolTip(Me.btnSearch, "Search ")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.bRefresh2018
        Me.btnRefreshEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshEmployee.FlatAppearance.BorderSize = 0
        Me.btnRefreshEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshEmployee.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(991, 126)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshEmployee.TabIndex = 2
        Me.tooltipAssign.SetToolTip(Me.btnRefreshEmployee, "Refresh Employee List")
        Me.btnRefreshEmployee.UseVisualStyleBackColor = True
        Me.btnRefreshEmployee.Visible = False
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.bAdd2018
        Me.btnAddEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddEmployee.FlatAppearance.BorderSize = 0
        Me.btnAddEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEmployee.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddEmployee.Location = New System.Drawing.Point(963, 126)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(16, 16)
        Me.btnAddEmployee.TabIndex = 1
        Me.tooltipAssign.SetToolTip(Me.btnAddEmployee, "Add Employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        Me.btnAddEmployee.Visible = False
        '
        'tooltipAssign
        '
        Me.tooltipAssign.ForeColor = System.Drawing.Color.Black
        '
        'chkbxSelectAll
        '
        Me.chkbxSelectAll.AutoSize = True
        Me.chkbxSelectAll.BackColor = System.Drawing.Color.Transparent
        Me.chkbxSelectAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxSelectAll.Location = New System.Drawing.Point(38, 68)
        Me.chkbxSelectAll.Name = "chkbxSelectAll"
        Me.chkbxSelectAll.Size = New System.Drawing.Size(129, 20)
        Me.chkbxSelectAll.TabIndex = 4
        Me.chkbxSelectAll.Text = "Unassigned Leads"
        Me.chkbxSelectAll.UseVisualStyleBackColor = False
        '
        'frmAssgin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1062, 578)
        Me.Controls.Add(Me.ultragrpSearch)
        Me.Controls.Add(Me.grdAssginEnquiry)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.chkbxSelectAll)
        Me.Controls.Add(Me.txtNoOfEnquiry)
        Me.Controls.Add(Me.lblNoOFEnquiries)
        Me.Controls.Add(Me.btnRefreshEmployee)
        Me.Controls.Add(Me.lblAssignTo)
        Me.Controls.Add(Me.cboEmployee)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmAssgin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assign"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdAssginEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolstripMoreDetail.ResumeLayout(False)
        CType(Me.ErrAssignEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultragrpSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultragrpSearch.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAssginEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents lblNoOFEnquiries As System.Windows.Forms.Label
    Friend WithEvents txtNoOfEnquiry As System.Windows.Forms.TextBox
    Friend WithEvents ErrAssignEnquiry As System.Windows.Forms.ErrorProvider
    Friend WithEvents ultragrpSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents lblCustomername As System.Windows.Forms.Label
    Friend WithEvents txtCusName As System.Windows.Forms.TextBox
    Friend WithEvents tooltipAssign As System.Windows.Forms.ToolTip
    Friend WithEvents chkbxSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents toolstripMoreDetail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MoreDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
End Class
