<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReOpenEnquiry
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
		Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
		Me.TlStrip = New System.Windows.Forms.ToolStrip()
		Me.btnSave = New System.Windows.Forms.ToolStripButton()
		Me.btnClose = New System.Windows.Forms.ToolStripButton()
		Me.btnNew = New System.Windows.Forms.ToolStripButton()
		Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
		Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
		Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
		Me.lblEnqNo = New System.Windows.Forms.Label()
		Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
		Me.btnSearch = New System.Windows.Forms.Button()
		Me.grdEnquiry = New System.Windows.Forms.DataGridView()
		Me.tooltipReOpenEnq = New System.Windows.Forms.ToolTip(Me.components)
		Me.btnShowAll = New System.Windows.Forms.Button()
		Me.errReopen = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.lblSearchName = New System.Windows.Forms.Label()
		Me.txtSearchName = New System.Windows.Forms.TextBox()
		Me.ReopenSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
		Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
		Me.btnSearchClose = New System.Windows.Forms.Button()
		Me.txtSearchValue = New System.Windows.Forms.TextBox()
		Me.cboSearchValue = New System.Windows.Forms.ComboBox()
		Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
		Me.cboSearchText = New System.Windows.Forms.ComboBox()
		Me.lblSearchCombo = New System.Windows.Forms.Label()
		Me.lblSearchText = New System.Windows.Forms.Label()
		Me.lblReOpenGridLabel = New System.Windows.Forms.Label()
		Me.TlStrip.SuspendLayout()
		CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.errReopen, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReopenSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ReopenSearchBox.SuspendLayout()
		Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'TlStrip
		'
		Me.TlStrip.BackColor = System.Drawing.Color.White
		Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
		Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
		Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose, Me.btnNew, Me.btnShowSearch, Me.tspIcon, Me.tsptitle})
		Me.TlStrip.Location = New System.Drawing.Point(0, 0)
		Me.TlStrip.Name = "TlStrip"
		Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
		Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
		Me.TlStrip.Size = New System.Drawing.Size(1045, 52)
		Me.TlStrip.TabIndex = 26
		'
		'btnSave
		'
		Me.btnSave.Image = My.Resources.Resources.Save2018
		Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
		Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
		Me.btnSave.Size = New System.Drawing.Size(79, 40)
		Me.btnSave.Text = "Re-Open"
		Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.btnSave.ToolTipText = "Re-Open (Ctrl O)"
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
		'btnNew
		'
		Me.btnNew.Image = My.Resources.Resources.Refesh2018
		Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
		Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
		Me.btnNew.Name = "btnNew"
		Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
		Me.btnNew.Size = New System.Drawing.Size(72, 42)
		Me.btnNew.Text = "Refresh"
		Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.btnNew.ToolTipText = "Refresh (Ctrl R)"
		'
		'btnShowSearch
		'
		Me.btnShowSearch.Image = My.Resources.Resources.Search2018
		Me.btnShowSearch.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnShowSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.btnShowSearch.Name = "btnShowSearch"
		Me.btnShowSearch.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
		Me.btnShowSearch.Size = New System.Drawing.Size(68, 40)
		Me.btnShowSearch.Text = "Search"
		Me.btnShowSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.btnShowSearch.ToolTipText = "Search (Ctrl F)"
		'
		'tspIcon
		'
		Me.tspIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.tspIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tspIcon.Image = My.Resources.Resources.OrgMenu2018a
		Me.tspIcon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tspIcon.Name = "tspIcon"
		Me.tspIcon.Size = New System.Drawing.Size(22, 40)
		'
		'tsptitle
		'
		Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
		Me.tsptitle.Name = "tsptitle"
		Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
		Me.tsptitle.Size = New System.Drawing.Size(75, 40)
		Me.tsptitle.Text = "Re-Open"
		'
		'lblEnqNo
		'
		Me.lblEnqNo.AutoSize = True
		Me.lblEnqNo.BackColor = System.Drawing.Color.Red
		Me.lblEnqNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEnqNo.Location = New System.Drawing.Point(288, 546)
		Me.lblEnqNo.Name = "lblEnqNo"
		Me.lblEnqNo.Size = New System.Drawing.Size(58, 16)
		Me.lblEnqNo.TabIndex = 27
		Me.lblEnqNo.Text = "Lead No."
		Me.lblEnqNo.Visible = False
		'
		'txtEnquiryNo
		'
		Me.txtEnquiryNo.BackColor = System.Drawing.Color.Red
		Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEnquiryNo.ForeColor = System.Drawing.Color.Black
		Me.txtEnquiryNo.Location = New System.Drawing.Point(352, 543)
		Me.txtEnquiryNo.MaxLength = 10
		Me.txtEnquiryNo.Name = "txtEnquiryNo"
		Me.txtEnquiryNo.Size = New System.Drawing.Size(97, 23)
		Me.txtEnquiryNo.TabIndex = 1
		Me.tooltipReOpenEnq.SetToolTip(Me.txtEnquiryNo, "Enter Enquiry Number")
		Me.txtEnquiryNo.Visible = False
		'
		'btnSearch
		'
		Me.btnSearch.AutoSize = True
		Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
		Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		Me.btnSearch.FlatAppearance.BorderSize = 0
		Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSearch.ForeColor = System.Drawing.Color.White
		Me.btnSearch.Location = New System.Drawing.Point(333, 113)
		Me.btnSearch.Name = "btnSearch"
		Me.btnSearch.Size = New System.Drawing.Size(77, 28)
		Me.btnSearch.TabIndex = 5
		Me.btnSearch.Text = "Search"
		Me.tooltipReOpenEnq.SetToolTip(Me.btnSearch, "Search")
		Me.btnSearch.UseVisualStyleBackColor = False
		'
		'grdEnquiry
		'
		Me.grdEnquiry.AllowUserToAddRows = False
		Me.grdEnquiry.AllowUserToDeleteRows = False
		Me.grdEnquiry.AllowUserToOrderColumns = True
		Me.grdEnquiry.AllowUserToResizeRows = False
		Me.grdEnquiry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
		Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.grdEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
		Me.grdEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
		dataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		dataGridViewCellStyle7.BackColor = System.Drawing.Color.White
		dataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		dataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		dataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
		dataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.grdEnquiry.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle7
		Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdEnquiry.EnableHeadersVisualStyles = False
		Me.grdEnquiry.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		Me.grdEnquiry.Location = New System.Drawing.Point(24, 84)
		Me.grdEnquiry.MultiSelect = False
		Me.grdEnquiry.Name = "grdEnquiry"
		Me.grdEnquiry.ReadOnly = True
		dataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grdEnquiry.RowHeadersDefaultCellStyle = dataGridViewCellStyle8
		Me.grdEnquiry.RowHeadersVisible = False
		dataGridViewCellStyle9.BackColor = System.Drawing.Color.White
		dataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		dataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
		dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
		dataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
		Me.grdEnquiry.RowsDefaultCellStyle = dataGridViewCellStyle9
		Me.grdEnquiry.RowTemplate.Height = 20
		Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdEnquiry.Size = New System.Drawing.Size(958, 474)
		Me.grdEnquiry.TabIndex = 30
		Me.grdEnquiry.TabStop = False
		'
		'tooltipReOpenEnq
		'
		Me.tooltipReOpenEnq.ForeColor = System.Drawing.Color.Black
		'
		'btnShowAll
		'
		Me.btnShowAll.AutoSize = True
		Me.btnShowAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
		Me.btnShowAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
		Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btnShowAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnShowAll.ForeColor = System.Drawing.Color.Black
		Me.btnShowAll.Location = New System.Drawing.Point(27, 113)
		Me.btnShowAll.Name = "btnShowAll"
		Me.btnShowAll.Size = New System.Drawing.Size(77, 28)
		Me.btnShowAll.TabIndex = 6
		Me.btnShowAll.Text = "Show All"
		Me.tooltipReOpenEnq.SetToolTip(Me.btnShowAll, "Show All")
		Me.btnShowAll.UseVisualStyleBackColor = True
		'
		'errReopen
		'
		Me.errReopen.ContainerControl = Me
		'
		'lblSearchName
		'
		Me.lblSearchName.AutoSize = True
		Me.lblSearchName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSearchName.Location = New System.Drawing.Point(24, 17)
		Me.lblSearchName.Name = "lblSearchName"
		Me.lblSearchName.Size = New System.Drawing.Size(41, 16)
		Me.lblSearchName.TabIndex = 31
		Me.lblSearchName.Text = "Name"
		'
		'txtSearchName
		'
		Me.txtSearchName.BackColor = System.Drawing.Color.White
		Me.txtSearchName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSearchName.Location = New System.Drawing.Point(108, 14)
		Me.txtSearchName.Name = "txtSearchName"
		Me.txtSearchName.Size = New System.Drawing.Size(302, 23)
		Me.txtSearchName.TabIndex = 0
		'
		'ReopenSearchBox
		'
		Me.ReopenSearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
		appearance15.BackColor = System.Drawing.Color.White
		appearance15.BackColor2 = System.Drawing.Color.White
		appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
		appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		appearance15.FontData.Name = "Tahoma"
		appearance15.FontData.SizeInPoints = 12.0!
		Me.ReopenSearchBox.Appearance = appearance15
		appearance14.BackColor = System.Drawing.Color.White
		appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
		appearance14.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
		appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		Me.ReopenSearchBox.ContentAreaAppearance = appearance14
		Me.ReopenSearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
		Me.ReopenSearchBox.ExpandedSize = New System.Drawing.Size(477, 188)
		Me.ReopenSearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
		Me.ReopenSearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
		Me.ReopenSearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
		appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
		appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		appearance13.ForeColor = System.Drawing.Color.Black
		Me.ReopenSearchBox.HeaderAppearance = appearance13
		Me.ReopenSearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
		Me.ReopenSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
		appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
		appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
		appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		appearance12.FontData.BoldAsString = "False"
		appearance12.ForeColor = System.Drawing.Color.White
		Me.ReopenSearchBox.HeaderCollapsedAppearance = appearance12
		appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
		appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
		appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
		appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
		appearance4.FontData.BoldAsString = "False"
		appearance4.ForeColor = System.Drawing.Color.White
		Me.ReopenSearchBox.HeaderExpandedAppearance = appearance4
		appearance2.ForeColor = System.Drawing.Color.WhiteSmoke
		Me.ReopenSearchBox.HeaderHotTrackingAppearance = appearance2
		Me.ReopenSearchBox.Location = New System.Drawing.Point(307, 12)
		Me.ReopenSearchBox.Name = "ReopenSearchBox"
		Me.ReopenSearchBox.Size = New System.Drawing.Size(477, 188)
		Me.ReopenSearchBox.TabIndex = 601
		Me.ReopenSearchBox.Text = "Search"
		Me.ReopenSearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
		Me.ReopenSearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
		Me.ReopenSearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
		Me.ReopenSearchBox.Visible = False
		'
		'UltraExpandableGroupBoxPanel2
		'
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSearchClose)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSearchValue)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchValue)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchCombo)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchText)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearchCombo)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearchText)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnShowAll)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSearchName)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearchName)
		Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSearch)
		Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(3, 26)
		Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
		Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(471, 159)
		Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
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
		Me.btnSearchClose.TabIndex = 36
		Me.btnSearchClose.Text = "r"
		Me.btnSearchClose.UseVisualStyleBackColor = True
		'
		'txtSearchValue
		'
		Me.txtSearchValue.BackColor = System.Drawing.Color.White
		Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
		Me.txtSearchValue.Location = New System.Drawing.Point(249, 44)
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
		Me.cboSearchValue.Location = New System.Drawing.Point(249, 72)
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
		Me.cboSearchCombo.Location = New System.Drawing.Point(108, 72)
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
		Me.cboSearchText.Location = New System.Drawing.Point(108, 43)
		Me.cboSearchText.Name = "cboSearchText"
		Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
		Me.cboSearchText.TabIndex = 1
		'
		'lblSearchCombo
		'
		Me.lblSearchCombo.AutoSize = True
		Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
		Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSearchCombo.Location = New System.Drawing.Point(24, 75)
		Me.lblSearchCombo.Name = "lblSearchCombo"
		Me.lblSearchCombo.Size = New System.Drawing.Size(83, 16)
		Me.lblSearchCombo.TabIndex = 35
		Me.lblSearchCombo.Text = "By Dropdown"
		'
		'lblSearchText
		'
		Me.lblSearchText.AutoSize = True
		Me.lblSearchText.BackColor = System.Drawing.Color.Transparent
		Me.lblSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSearchText.Location = New System.Drawing.Point(24, 46)
		Me.lblSearchText.Name = "lblSearchText"
		Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
		Me.lblSearchText.TabIndex = 34
		Me.lblSearchText.Text = "By Text"
		'
		'lblReOpenGridLabel
		'
		Me.lblReOpenGridLabel.AutoSize = True
		Me.lblReOpenGridLabel.BackColor = System.Drawing.Color.Transparent
		Me.lblReOpenGridLabel.Font = New System.Drawing.Font("Tahoma", 9.75!)
		Me.lblReOpenGridLabel.ForeColor = System.Drawing.Color.Black
		Me.lblReOpenGridLabel.Location = New System.Drawing.Point(24, 64)
		Me.lblReOpenGridLabel.Name = "lblReOpenGridLabel"
		Me.lblReOpenGridLabel.Size = New System.Drawing.Size(80, 16)
		Me.lblReOpenGridLabel.TabIndex = 608
		Me.lblReOpenGridLabel.Text = "Closed leads"
		Me.lblReOpenGridLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmReOpenEnquiry
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(1045, 578)
		Me.Controls.Add(Me.ReopenSearchBox)
		Me.Controls.Add(Me.lblReOpenGridLabel)
		Me.Controls.Add(Me.grdEnquiry)
		Me.Controls.Add(Me.TlStrip)
		Me.Controls.Add(Me.txtEnquiryNo)
		Me.Controls.Add(Me.lblEnqNo)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.KeyPreview = True
		Me.Name = "frmReOpenEnquiry"
		Me.ShowInTaskbar = False
		Me.Text = "Re-Open Enquiry"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.TlStrip.ResumeLayout(False)
		Me.TlStrip.PerformLayout()
		CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.errReopen, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReopenSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ReopenSearchBox.ResumeLayout(False)
		Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
		Me.UltraExpandableGroupBoxPanel2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents txtEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents tooltipReOpenEnq As System.Windows.Forms.ToolTip
    Friend WithEvents errReopen As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblSearchName As System.Windows.Forms.Label
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReopenSearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents lblReOpenGridLabel As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
End Class
