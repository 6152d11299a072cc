Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tvReports = New System.Windows.Forms.TreeView()
        Me.ultragrdReports = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.excelExportsReports = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.btnExportToExcel = New System.Windows.Forms.Button()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Cmsquickdates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinancialYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanCureent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAggregate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFieldChooser = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.tsbZoom = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.udmOrgReport = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmReportsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmReportsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmReportsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmReportsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
        Me._frmReportsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl()
        Me.btnDates = New System.Windows.Forms.Button()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.tooltipReport = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFilteredBy = New System.Windows.Forms.Label()
        Me.uegbSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btncusClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblCustomTitle = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.pnlReportsTitle = New System.Windows.Forms.Panel()
        Me.pbReports = New System.Windows.Forms.PictureBox()
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.sfdExcelFile = New System.Windows.Forms.SaveFileDialog()
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.Cmsquickdates.SuspendLayout()
        CType(Me.udmOrgReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbSearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.pnlReportsTitle.SuspendLayout()
        CType(Me.pbReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvReports
        '
        Me.tvReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvReports.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tvReports.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvReports.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.tvReports.ForeColor = System.Drawing.Color.Black
        Me.tvReports.HideSelection = False
        Me.tvReports.LineColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tvReports.Location = New System.Drawing.Point(0, 118)
        Me.tvReports.Name = "tvReports"
        Me.tvReports.Size = New System.Drawing.Size(237, 537)
        Me.tvReports.TabIndex = 3
        Me.tooltipReport.SetToolTip(Me.tvReports, "Click on Report Name OR press enter to view Report")
        '
        'ultragrdReports
        '
        Me.ultragrdReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Gainsboro
        Me.ultragrdReports.DisplayLayout.Appearance = Appearance1
        Me.ultragrdReports.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.ultragrdReports.DisplayLayout.CaptionAppearance = Appearance7
        Me.ultragrdReports.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdReports.DisplayLayout.GroupByBox.Appearance = Appearance8
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.ultragrdReports.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance9
        Me.ultragrdReports.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.Gray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.ultragrdReports.DisplayLayout.GroupByBox.PromptAppearance = Appearance12
        Me.ultragrdReports.DisplayLayout.MaxColScrollRegions = 1
        Me.ultragrdReports.DisplayLayout.MaxRowScrollRegions = 1
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultragrdReports.DisplayLayout.Override.ActiveCellAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.LightGray
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.ultragrdReports.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.ultragrdReports.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ultragrdReports.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ultragrdReports.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance15.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.ultragrdReports.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.ultragrdReports.DisplayLayout.Override.CellAppearance = Appearance25
        Me.ultragrdReports.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ultragrdReports.DisplayLayout.Override.CellPadding = 0
        Me.ultragrdReports.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.Gray
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdReports.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.SizeInPoints = 9.0!
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.TextHAlignAsString = "Left"
        Me.ultragrdReports.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.ultragrdReports.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ultragrdReports.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.ultragrdReports.DisplayLayout.Override.RowAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.Color.Silver
        Appearance29.BackColor2 = System.Drawing.Color.White
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ultragrdReports.DisplayLayout.Override.RowSelectorAppearance = Appearance29
        Me.ultragrdReports.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ultragrdReports.DisplayLayout.Override.TemplateAddRowAppearance = Appearance3
        Me.ultragrdReports.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ultragrdReports.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ultragrdReports.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ultragrdReports.Location = New System.Drawing.Point(253, 118)
        Me.ultragrdReports.Name = "ultragrdReports"
        Me.ultragrdReports.Size = New System.Drawing.Size(763, 537)
        Me.ultragrdReports.TabIndex = 55
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportToExcel.ForeColor = System.Drawing.Color.Black
        Me.btnExportToExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportToExcel.Location = New System.Drawing.Point(675, 146)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(107, 34)
        Me.btnExportToExcel.TabIndex = 4
        Me.btnExportToExcel.Text = "Export To Excel"
        Me.btnExportToExcel.UseVisualStyleBackColor = True
        Me.btnExportToExcel.Visible = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbFilter, Me.tsddbOptions, Me.tsbFieldChooser, Me.tsbExportToExcel, Me.btnClose, Me.tspIcon, Me.tsbZoom, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 56
        '
        'tsbFilter
        '
        Me.tsbFilter.DropDown = Me.Cmsquickdates
        Me.tsbFilter.ForeColor = System.Drawing.Color.Black
        Me.tsbFilter.Image = My.Resources.Resources.Calendar_2018
        Me.tsbFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFilter.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFilter.Name = "tsbFilter"
        Me.tsbFilter.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFilter.Size = New System.Drawing.Size(96, 40)
        Me.tsbFilter.Text = "Date Filter"
        Me.tsbFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFilter.ToolTipText = "Date Filter (Ctrl D)"
        '
        'Cmsquickdates
        '
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll, Me.tsmiCustom})
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.Cmsquickdates.OwnerItem = Me.tsbFilter
        Me.Cmsquickdates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Cmsquickdates.Size = New System.Drawing.Size(147, 136)
        '
        'tsmiPrevious
        '
        Me.tsmiPrevious.BackColor = System.Drawing.Color.White
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiPrevious.Name = "tsmiPrevious"
        Me.tsmiPrevious.Size = New System.Drawing.Size(146, 22)
        Me.tsmiPrevious.Text = "Previous"
        '
        'tsmiPreWeek
        '
        Me.tsmiPreWeek.BackColor = System.Drawing.Color.White
        Me.tsmiPreWeek.Name = "tsmiPreWeek"
        Me.tsmiPreWeek.Size = New System.Drawing.Size(110, 22)
        Me.tsmiPreWeek.Text = "Week"
        '
        'tsmiPreMonth
        '
        Me.tsmiPreMonth.BackColor = System.Drawing.Color.White
        Me.tsmiPreMonth.Name = "tsmiPreMonth"
        Me.tsmiPreMonth.Size = New System.Drawing.Size(110, 22)
        Me.tsmiPreMonth.Text = "Month"
        '
        'tsmiPreYear
        '
        Me.tsmiPreYear.BackColor = System.Drawing.Color.White
        Me.tsmiPreYear.Name = "tsmiPreYear"
        Me.tsmiPreYear.Size = New System.Drawing.Size(110, 22)
        Me.tsmiPreYear.Text = "Year"
        '
        'tsmiCurrent
        '
        Me.tsmiCurrent.BackColor = System.Drawing.Color.White
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiCurrent.Name = "tsmiCurrent"
        Me.tsmiCurrent.Size = New System.Drawing.Size(146, 22)
        Me.tsmiCurrent.Text = "Current"
        '
        'tsmiCurToday
        '
        Me.tsmiCurToday.BackColor = System.Drawing.Color.White
        Me.tsmiCurToday.Name = "tsmiCurToday"
        Me.tsmiCurToday.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCurToday.Text = "Today"
        '
        'tsmiCurWeek
        '
        Me.tsmiCurWeek.BackColor = System.Drawing.Color.White
        Me.tsmiCurWeek.Name = "tsmiCurWeek"
        Me.tsmiCurWeek.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCurWeek.Text = "Week"
        '
        'tsmiCurMonth
        '
        Me.tsmiCurMonth.BackColor = System.Drawing.Color.White
        Me.tsmiCurMonth.Name = "tsmiCurMonth"
        Me.tsmiCurMonth.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCurMonth.Text = "Month"
        '
        'tsmiCurYear
        '
        Me.tsmiCurYear.BackColor = System.Drawing.Color.White
        Me.tsmiCurYear.Name = "tsmiCurYear"
        Me.tsmiCurYear.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCurYear.Text = "Year"
        '
        'tsmiNext
        '
        Me.tsmiNext.BackColor = System.Drawing.Color.White
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiNext.Name = "tsmiNext"
        Me.tsmiNext.Size = New System.Drawing.Size(146, 22)
        Me.tsmiNext.Text = "Next"
        '
        'tsmiNextWeek
        '
        Me.tsmiNextWeek.BackColor = System.Drawing.Color.White
        Me.tsmiNextWeek.Name = "tsmiNextWeek"
        Me.tsmiNextWeek.Size = New System.Drawing.Size(110, 22)
        Me.tsmiNextWeek.Text = "Week"
        '
        'tsmiNextMonth
        '
        Me.tsmiNextMonth.BackColor = System.Drawing.Color.White
        Me.tsmiNextMonth.Name = "tsmiNextMonth"
        Me.tsmiNextMonth.Size = New System.Drawing.Size(110, 22)
        Me.tsmiNextMonth.Text = "Month"
        '
        'tsmiNextYear
        '
        Me.tsmiNextYear.BackColor = System.Drawing.Color.White
        Me.tsmiNextYear.Name = "tsmiNextYear"
        Me.tsmiNextYear.Size = New System.Drawing.Size(110, 22)
        Me.tsmiNextYear.Text = "Year"
        '
        'tsmiFinancialYear
        '
        Me.tsmiFinancialYear.BackColor = System.Drawing.Color.White
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCureent, Me.tsmiFinanNext})
        Me.tsmiFinancialYear.Name = "tsmiFinancialYear"
        Me.tsmiFinancialYear.Size = New System.Drawing.Size(146, 22)
        Me.tsmiFinancialYear.Text = "Financial Year"
        '
        'tsmiFinanPrevious
        '
        Me.tsmiFinanPrevious.BackColor = System.Drawing.Color.White
        Me.tsmiFinanPrevious.Name = "tsmiFinanPrevious"
        Me.tsmiFinanPrevious.Size = New System.Drawing.Size(119, 22)
        Me.tsmiFinanPrevious.Text = "Previous"
        '
        'tsmiFinanCureent
        '
        Me.tsmiFinanCureent.BackColor = System.Drawing.Color.White
        Me.tsmiFinanCureent.Name = "tsmiFinanCureent"
        Me.tsmiFinanCureent.Size = New System.Drawing.Size(119, 22)
        Me.tsmiFinanCureent.Text = "Current"
        '
        'tsmiFinanNext
        '
        Me.tsmiFinanNext.BackColor = System.Drawing.Color.White
        Me.tsmiFinanNext.Name = "tsmiFinanNext"
        Me.tsmiFinanNext.Size = New System.Drawing.Size(119, 22)
        Me.tsmiFinanNext.Text = "Next"
        '
        'tsmiAll
        '
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Size = New System.Drawing.Size(146, 22)
        Me.tsmiAll.Text = "All"
        '
        'tsmiCustom
        '
        Me.tsmiCustom.BackColor = System.Drawing.Color.White
        Me.tsmiCustom.Name = "tsmiCustom"
        Me.tsmiCustom.Size = New System.Drawing.Size(146, 22)
        Me.tsmiCustom.Text = "Custom"
        '
        'tsddbOptions
        '
        Me.tsddbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFilter, Me.tsmiGroup, Me.tsmiAggregate})
        Me.tsddbOptions.Image = My.Resources.Resources.SmartReport_2018
        Me.tsddbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbOptions.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsddbOptions.Name = "tsddbOptions"
        Me.tsddbOptions.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsddbOptions.Size = New System.Drawing.Size(113, 40)
        Me.tsddbOptions.Text = "Smart Report"
        Me.tsddbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsddbOptions.ToolTipText = "Smart Report (Ctrl S)"
        '
        'tsmiFilter
        '
        Me.tsmiFilter.BackColor = System.Drawing.Color.White
        Me.tsmiFilter.Name = "tsmiFilter"
        Me.tsmiFilter.Size = New System.Drawing.Size(132, 22)
        Me.tsmiFilter.Text = "Filter"
        '
        'tsmiGroup
        '
        Me.tsmiGroup.BackColor = System.Drawing.Color.White
        Me.tsmiGroup.Name = "tsmiGroup"
        Me.tsmiGroup.Size = New System.Drawing.Size(132, 22)
        Me.tsmiGroup.Text = "Group"
        '
        'tsmiAggregate
        '
        Me.tsmiAggregate.BackColor = System.Drawing.Color.White
        Me.tsmiAggregate.Name = "tsmiAggregate"
        Me.tsmiAggregate.Size = New System.Drawing.Size(132, 22)
        Me.tsmiAggregate.Text = "Aggregate"
        '
        'tsbFieldChooser
        '
        Me.tsbFieldChooser.Image = My.Resources.Resources.Column_c2018
        Me.tsbFieldChooser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFieldChooser.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFieldChooser.Name = "tsbFieldChooser"
        Me.tsbFieldChooser.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFieldChooser.Size = New System.Drawing.Size(103, 40)
        Me.tsbFieldChooser.Text = "Field Chooser"
        Me.tsbFieldChooser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFieldChooser.ToolTipText = "Field Chooser (Ctrl F)"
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
        Me.btnClose.Size = New System.Drawing.Size(49, 40)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'tspIcon
        '
        Me.tspIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tspIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspIcon.Image = My.Resources.Resources.MyMenu2018
        Me.tspIcon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Size = New System.Drawing.Size(22, 40)
        '
        'tsbZoom
        '
        Me.tsbZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbZoom.Image = My.Resources.Resources.Zoom_2018
        Me.tsbZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbZoom.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbZoom.Name = "tsbZoom"
        Me.tsbZoom.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbZoom.Size = New System.Drawing.Size(62, 42)
        Me.tsbZoom.Text = "Zoom"
        Me.tsbZoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbZoom.ToolTipText = "Zoom (Ctrl Z)"
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.ForeColor = System.Drawing.Color.Black
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(56, 40)
        Me.tsptitle.Text = "Report"
        '
        'udmOrgReport
        '
        Me.udmOrgReport.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.udmOrgReport.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Small
        Me.udmOrgReport.HostControl = Me
        Me.udmOrgReport.ShowCloseButton = False
        Me.udmOrgReport.ShowPinButton = False
        Me.udmOrgReport.SplitterBarWidth = 1
        Appearance2.BackColor = System.Drawing.Color.Silver
        Me.udmOrgReport.UnpinnedTabAreaAppearance = Appearance2
        '
        '_frmReportsUnpinnedTabAreaLeft
        '
        Me._frmReportsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmReportsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 52)
        Me._frmReportsUnpinnedTabAreaLeft.Name = "_frmReportsUnpinnedTabAreaLeft"
        Me._frmReportsUnpinnedTabAreaLeft.Owner = Me.udmOrgReport
        Me._frmReportsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 660)
        Me._frmReportsUnpinnedTabAreaLeft.TabIndex = 668
        '
        '_frmReportsUnpinnedTabAreaRight
        '
        Me._frmReportsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmReportsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaRight.Location = New System.Drawing.Point(1011, 52)
        Me._frmReportsUnpinnedTabAreaRight.Name = "_frmReportsUnpinnedTabAreaRight"
        Me._frmReportsUnpinnedTabAreaRight.Owner = Me.udmOrgReport
        Me._frmReportsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 660)
        Me._frmReportsUnpinnedTabAreaRight.TabIndex = 669
        '
        '_frmReportsUnpinnedTabAreaTop
        '
        Me._frmReportsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmReportsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 52)
        Me._frmReportsUnpinnedTabAreaTop.Name = "_frmReportsUnpinnedTabAreaTop"
        Me._frmReportsUnpinnedTabAreaTop.Owner = Me.udmOrgReport
        Me._frmReportsUnpinnedTabAreaTop.Size = New System.Drawing.Size(1011, 0)
        Me._frmReportsUnpinnedTabAreaTop.TabIndex = 670
        '
        '_frmReportsUnpinnedTabAreaBottom
        '
        Me._frmReportsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmReportsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 712)
        Me._frmReportsUnpinnedTabAreaBottom.Name = "_frmReportsUnpinnedTabAreaBottom"
        Me._frmReportsUnpinnedTabAreaBottom.Owner = Me.udmOrgReport
        Me._frmReportsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1011, 0)
        Me._frmReportsUnpinnedTabAreaBottom.TabIndex = 671
        '
        '_frmReportsAutoHideControl
        '
        Me._frmReportsAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmReportsAutoHideControl.Location = New System.Drawing.Point(21, 35)
        Me._frmReportsAutoHideControl.Name = "_frmReportsAutoHideControl"
        Me._frmReportsAutoHideControl.Owner = Me.udmOrgReport
        Me._frmReportsAutoHideControl.Size = New System.Drawing.Size(19, 677)
        Me._frmReportsAutoHideControl.TabIndex = 672
        '
        'btnDates
        '
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(707, 214)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 691
        Me.btnDates.Text = "Q"
        Me.btnDates.UseVisualStyleBackColor = True
        Me.btnDates.Visible = False
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(88, 38)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(131, 23)
        Me.dtpFromDate.TabIndex = 0
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblToDate.Location = New System.Drawing.Point(30, 74)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(24, 16)
        Me.lblToDate.TabIndex = 687
        Me.lblToDate.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(88, 71)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(131, 23)
        Me.dtpToDate.TabIndex = 1
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(745, 213)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 690
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        Me.btnShow.Visible = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblFromDate.Location = New System.Drawing.Point(30, 43)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(40, 16)
        Me.lblFromDate.TabIndex = 686
        Me.lblFromDate.Text = "From"
        '
        'lblFilteredBy
        '
        Me.lblFilteredBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilteredBy.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.lblFilteredBy.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.lblFilteredBy.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblFilteredBy.Location = New System.Drawing.Point(465, 18)
        Me.lblFilteredBy.Name = "lblFilteredBy"
        Me.lblFilteredBy.Size = New System.Drawing.Size(550, 17)
        Me.lblFilteredBy.TabIndex = 694
        Me.lblFilteredBy.Text = "Filtered By"
        Me.lblFilteredBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tooltipReport.SetToolTip(Me.lblFilteredBy, "Filter for period")
        '
        'uegbSearchBox
        '
        Me.uegbSearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.FontData.SizeInPoints = 12.0!
        Me.uegbSearchBox.Appearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.uegbSearchBox.ContentAreaAppearance = Appearance11
        Me.uegbSearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.uegbSearchBox.ExpandedSize = New System.Drawing.Size(290, 180)
        Me.uegbSearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.uegbSearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.uegbSearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Me.uegbSearchBox.ForeColor = System.Drawing.Color.Black
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.uegbSearchBox.HeaderAppearance = Appearance16
        Me.uegbSearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.uegbSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.uegbSearchBox.HeaderCollapsedAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance18.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.uegbSearchBox.HeaderExpandedAppearance = Appearance18
        Appearance30.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.uegbSearchBox.HeaderHotTrackingAppearance = Appearance30
        Me.uegbSearchBox.Location = New System.Drawing.Point(538, 12)
        Me.uegbSearchBox.Name = "uegbSearchBox"
        Me.uegbSearchBox.Size = New System.Drawing.Size(290, 180)
        Me.uegbSearchBox.TabIndex = 695
        Me.uegbSearchBox.Text = "Custom Date Filter"
        Me.uegbSearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        Me.uegbSearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btncusClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblCustomTitle)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpFromDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblFromDate)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(284, 151)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'btncusClose
        '
        Me.btncusClose.AutoSize = True
        Me.btncusClose.FlatAppearance.BorderSize = 0
        Me.btncusClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btncusClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncusClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btncusClose.ForeColor = System.Drawing.Color.Firebrick
        Me.btncusClose.Location = New System.Drawing.Point(252, 0)
        Me.btncusClose.Name = "btncusClose"
        Me.btncusClose.Size = New System.Drawing.Size(35, 29)
        Me.btncusClose.TabIndex = 3
        Me.btncusClose.Text = "r"
        Me.btncusClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.White
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSearch.Location = New System.Drawing.Point(88, 104)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(131, 30)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Filter"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'lblCustomTitle
        '
        Me.lblCustomTitle.AutoSize = True
        Me.lblCustomTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCustomTitle.Location = New System.Drawing.Point(30, 16)
        Me.lblCustomTitle.Name = "lblCustomTitle"
        Me.lblCustomTitle.Size = New System.Drawing.Size(39, 16)
        Me.lblCustomTitle.TabIndex = 0
        Me.lblCustomTitle.Text = "Title"
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.lblHeading.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.lblHeading.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblHeading.Location = New System.Drawing.Point(72, 15)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(60, 22)
        Me.lblHeading.TabIndex = 696
        Me.lblHeading.Text = "Name"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlReportsTitle
        '
        Me.pnlReportsTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlReportsTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.pnlReportsTitle.Controls.Add(Me.pbReports)
        Me.pnlReportsTitle.Controls.Add(Me.lblHeading)
        Me.pnlReportsTitle.Controls.Add(Me.lblFilteredBy)
        Me.pnlReportsTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pnlReportsTitle.Location = New System.Drawing.Point(0, 52)
        Me.pnlReportsTitle.Name = "pnlReportsTitle"
        Me.pnlReportsTitle.Size = New System.Drawing.Size(1029, 55)
        Me.pnlReportsTitle.TabIndex = 1140
        '
        'pbReports
        '
        Me.pbReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.pbReports.BackgroundImage = My.Resources.Resources.reports_2020a
        Me.pbReports.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbReports.Location = New System.Drawing.Point(24, 11)
        Me.pbReports.Name = "pbReports"
        Me.pbReports.Size = New System.Drawing.Size(30, 30)
        Me.pbReports.TabIndex = 1138
        Me.pbReports.TabStop = False
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpen, Me.tsmiSaveAs})
        Me.tsbExportToExcel.Image = My.Resources.Resources.Excel_2018_new
        Me.tsbExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportToExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbExportToExcel.Size = New System.Drawing.Size(127, 42)
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsbExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbExportToExcel.ToolTipText = "Export To Excel (Ctrl E)"
        '
        'tsmiOpen
        '
        Me.tsmiOpen.Name = "tsmiOpen"
        Me.tsmiOpen.Size = New System.Drawing.Size(152, 22)
        Me.tsmiOpen.Text = "Open"
        '
        'tsmiSaveAs
        '
        Me.tsmiSaveAs.Name = "tsmiSaveAs"
        Me.tsmiSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.tsmiSaveAs.Text = "Save As"
        '
        'frmReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 667)
        Me.Controls.Add(Me._frmReportsAutoHideControl)
        Me.Controls.Add(Me.uegbSearchBox)
        Me.Controls.Add(Me.pnlReportsTitle)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.ultragrdReports)
        Me.Controls.Add(Me.tvReports)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmReportsUnpinnedTabAreaRight)
        Me.Controls.Add(Me.TlStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmReports"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.Cmsquickdates.ResumeLayout(False)
        CType(Me.udmOrgReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbSearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.pnlReportsTitle.ResumeLayout(False)
        Me.pnlReportsTitle.PerformLayout()
        CType(Me.pbReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
