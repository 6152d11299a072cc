<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameter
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
        Dim UltraExpandableGroupBoxPanel1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGroupBoxAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGroupBoxAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SearchBox_HeaderCollapsedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SearchBox_HeaderExpandedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SearchBox_HeaderHotTrackingAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.grdParameter = New System.Windows.Forms.DataGridView
        Me.lblParameterType = New System.Windows.Forms.Label
        Me.lblParameterName = New System.Windows.Forms.Label
        Me.cboParaType = New System.Windows.Forms.ComboBox
        Me.TxtParameterName = New System.Windows.Forms.TextBox
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnSearchClose = New System.Windows.Forms.Button
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.txtTypeName = New System.Windows.Forms.TextBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipParameter = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.lblParaGridLabel = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.grdParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnShowSearch, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 9
        '
        'btnNew
        '
        Me.btnNew.Image = Global.QuotationTracker.My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(56, 42)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.ToolTipText = "New (Ctrl N)"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.QuotationTracker.My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(57, 40)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Save (Ctrl S)"
        '
        'btnDelete
        '
        Me.btnDelete.Image = Global.QuotationTracker.My.Resources.Resources.Delete2018
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnDelete.Size = New System.Drawing.Size(67, 40)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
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
        'btnShowSearch
        '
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
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(144, 40)
        Me.tsptitle.Text = "Parameter"
        '
        'grdParameter
        '
        Me.grdParameter.AllowUserToAddRows = False
        Me.grdParameter.AllowUserToDeleteRows = False
        Me.grdParameter.AllowUserToOrderColumns = True
        Me.grdParameter.AllowUserToResizeRows = False
        Me.grdParameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdParameter.BackgroundColor = System.Drawing.Color.White
        Me.grdParameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdParameter.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdParameter.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdParameter.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.grdParameter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdParameter.EnableHeadersVisualStyles = False
        Me.grdParameter.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdParameter.Location = New System.Drawing.Point(33, 78)
        Me.grdParameter.MultiSelect = False
        Me.grdParameter.Name = "grdParameter"
        Me.grdParameter.ReadOnly = True
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdParameter.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.grdParameter.RowHeadersVisible = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        Me.grdParameter.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.grdParameter.RowTemplate.Height = 20
        Me.grdParameter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdParameter.Size = New System.Drawing.Size(958, 180)
        Me.grdParameter.TabIndex = 63
        Me.grdParameter.TabStop = False
        '
        'lblParameterType
        '
        Me.lblParameterType.AutoSize = True
        Me.lblParameterType.BackColor = System.Drawing.Color.Transparent
        Me.lblParameterType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameterType.Location = New System.Drawing.Point(42, 283)
        Me.lblParameterType.Name = "lblParameterType"
        Me.lblParameterType.Size = New System.Drawing.Size(48, 16)
        Me.lblParameterType.TabIndex = 11
        Me.lblParameterType.Text = "Type *"
        '
        'lblParameterName
        '
        Me.lblParameterName.AutoSize = True
        Me.lblParameterName.BackColor = System.Drawing.Color.Transparent
        Me.lblParameterName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameterName.Location = New System.Drawing.Point(42, 319)
        Me.lblParameterName.Name = "lblParameterName"
        Me.lblParameterName.Size = New System.Drawing.Size(53, 16)
        Me.lblParameterName.TabIndex = 12
        Me.lblParameterName.Text = "Name *"
        '
        'cboParaType
        '
        Me.cboParaType.BackColor = System.Drawing.Color.White
        Me.cboParaType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParaType.ForeColor = System.Drawing.Color.Black
        Me.cboParaType.FormattingEnabled = True
        Me.cboParaType.Location = New System.Drawing.Point(145, 280)
        Me.cboParaType.Name = "cboParaType"
        Me.cboParaType.Size = New System.Drawing.Size(232, 24)
        Me.cboParaType.TabIndex = 1
        Me.tooltipParameter.SetToolTip(Me.cboParaType, "Select Parameter Type")
        '
        'TxtParameterName
        '
        Me.TxtParameterName.BackColor = System.Drawing.Color.White
        Me.TxtParameterName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtParameterName.ForeColor = System.Drawing.Color.Black
        Me.TxtParameterName.Location = New System.Drawing.Point(145, 316)
        Me.TxtParameterName.MaxLength = 50
        Me.TxtParameterName.Name = "TxtParameterName"
        Me.TxtParameterName.Size = New System.Drawing.Size(232, 23)
        Me.TxtParameterName.TabIndex = 2
        Me.tooltipParameter.SetToolTip(Me.TxtParameterName, "Enter Parameter Name")
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        UltraExpandableGroupBoxPanel1_Appearance.BackColor = System.Drawing.Color.White
        UltraExpandableGroupBoxPanel1_Appearance.BackColor2 = System.Drawing.Color.White
        UltraExpandableGroupBoxPanel1_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        UltraExpandableGroupBoxPanel1_Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        UltraExpandableGroupBoxPanel1_Appearance.FontData.Name = "Tahoma"
        UltraExpandableGroupBoxPanel1_Appearance.FontData.SizeInPoints = 12.0!
        Me.SearchBox.Appearance = UltraExpandableGroupBoxPanel1_Appearance
        Me.SearchBox.BackColorInternal = System.Drawing.Color.LightSteelBlue
        UltraGroupBoxAppearance1.BackColor = System.Drawing.Color.White
        UltraGroupBoxAppearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        UltraGroupBoxAppearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SearchBox.ContentAreaAppearance = UltraGroupBoxAppearance1
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(418, 155)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.SearchBox.ExpansionIndicatorCollapsed = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        Me.SearchBox.ExpansionIndicatorExpanded = Global.QuotationTracker.My.Resources.Resources.Search_w_2018
        UltraGroupBoxAppearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        UltraGroupBoxAppearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        UltraGroupBoxAppearance2.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = UltraGroupBoxAppearance2
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4Thick
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        SearchBox_HeaderCollapsedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        SearchBox_HeaderCollapsedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        SearchBox_HeaderCollapsedAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        SearchBox_HeaderCollapsedAppearance.FontData.BoldAsString = "False"
        SearchBox_HeaderCollapsedAppearance.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = SearchBox_HeaderCollapsedAppearance
        SearchBox_HeaderExpandedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        SearchBox_HeaderExpandedAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        SearchBox_HeaderExpandedAppearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        SearchBox_HeaderExpandedAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        SearchBox_HeaderExpandedAppearance.FontData.BoldAsString = "False"
        SearchBox_HeaderExpandedAppearance.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = SearchBox_HeaderExpandedAppearance
        SearchBox_HeaderHotTrackingAppearance.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SearchBox.HeaderHotTrackingAppearance = SearchBox_HeaderHotTrackingAppearance
        Me.SearchBox.Location = New System.Drawing.Point(488, 12)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(418, 155)
        Me.SearchBox.TabIndex = 4
        Me.SearchBox.Text = "Search"
        Me.SearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.SearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboType)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTypeName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblType)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtTypeName)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(412, 126)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(373, 5)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 611
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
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
        Me.btnShowAll.Location = New System.Drawing.Point(23, 82)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 28)
        Me.btnShowAll.TabIndex = 4
        Me.btnShowAll.Text = "Show All"
        Me.tooltipParameter.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.Color.White
        Me.cboType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.ForeColor = System.Drawing.Color.Black
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(80, 37)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(286, 24)
        Me.cboType.TabIndex = 2
        Me.tooltipParameter.SetToolTip(Me.cboType, "Select Parameter Type")
        '
        'btnSearch
        '
        Me.btnSearch.AutoSize = True
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(291, 82)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Search"
        Me.tooltipParameter.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'lblTypeName
        '
        Me.lblTypeName.AutoSize = True
        Me.lblTypeName.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeName.Location = New System.Drawing.Point(17, 11)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(45, 16)
        Me.lblTypeName.TabIndex = 6
        Me.lblTypeName.Text = " Name"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(20, 40)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(36, 16)
        Me.lblType.TabIndex = 7
        Me.lblType.Text = "Type"
        '
        'txtTypeName
        '
        Me.txtTypeName.BackColor = System.Drawing.Color.White
        Me.txtTypeName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeName.ForeColor = System.Drawing.Color.Black
        Me.txtTypeName.Location = New System.Drawing.Point(80, 8)
        Me.txtTypeName.MaxLength = 50
        Me.txtTypeName.Name = "txtTypeName"
        Me.txtTypeName.Size = New System.Drawing.Size(286, 23)
        Me.txtTypeName.TabIndex = 1
        Me.tooltipParameter.SetToolTip(Me.txtTypeName, "Enter Parameter Name")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipParameter
        '
        Me.tooltipParameter.ForeColor = System.Drawing.Color.Black
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(42, 348)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(117, 25)
        Me.chkIsActive.TabIndex = 3
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'lblParaGridLabel
        '
        Me.lblParaGridLabel.AutoSize = True
        Me.lblParaGridLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblParaGridLabel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParaGridLabel.Location = New System.Drawing.Point(35, 58)
        Me.lblParaGridLabel.Name = "lblParaGridLabel"
        Me.lblParaGridLabel.Size = New System.Drawing.Size(115, 18)
        Me.lblParaGridLabel.TabIndex = 513
        Me.lblParaGridLabel.Text = "Parameter list"
        '
        'frmParameter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 578)
        Me.Controls.Add(Me.lblParaGridLabel)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.TxtParameterName)
        Me.Controls.Add(Me.cboParaType)
        Me.Controls.Add(Me.lblParameterName)
        Me.Controls.Add(Me.lblParameterType)
        Me.Controls.Add(Me.grdParameter)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmParameter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Parameter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdParameter As System.Windows.Forms.DataGridView
    Friend WithEvents lblParameterType As System.Windows.Forms.Label
    Friend WithEvents lblParameterName As System.Windows.Forms.Label
    Friend WithEvents cboParaType As System.Windows.Forms.ComboBox
    Friend WithEvents TxtParameterName As System.Windows.Forms.TextBox
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblTypeName As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtTypeName As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipParameter As System.Windows.Forms.ToolTip
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblParaGridLabel As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
End Class
