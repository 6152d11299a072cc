' InitializeComponent for frmMyMIS, written plainly from the controls its pieces declare and the way its code uses them.
Partial Class frmMyMIS
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tsMIS = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tvMIS = New System.Windows.Forms.TreeView()
        Me.ucMIS = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.grdMIS = New ClsGridView()
        Me.cmsQuickDates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ucLine = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.ttMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnZoom = New System.Windows.Forms.Button()
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.uegbExport = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ExcelExportReports = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.tsmiPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinancialYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCurYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNextYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.tsbZoom = New System.Windows.Forms.ToolStripButton()
        Me.pbLine = New System.Windows.Forms.PictureBox()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.uegbCustomSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btncusClose = New System.Windows.Forms.Button()
        Me.lblCustomTitle = New System.Windows.Forms.Label()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.btnDates = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.tsmiAdvanceFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFilteredBy = New System.Windows.Forms.Label()
        Me.tsbExportToPng = New System.Windows.Forms.ToolStripButton()
        Me.sfd_MIS = New System.Windows.Forms.SaveFileDialog()
        Me.pnlMisTitle = New System.Windows.Forms.Panel()
        Me.pbMIS = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmsQuickDateQ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiQPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQPreviousWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQPreviousMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQPreviousYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQCurrentToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQCurrentWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQCurrentMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQCurrentYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNextWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNextYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQAll = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbCustomSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tsMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbFilter, Me.tsbExportToExcel, Me.tsbExportToPng, Me.tsbZoom, Me.btnClose, Me.tspIcon, Me.tsptitle})
        Me.cmsQuickDates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll, Me.tsmiAdvanceFilter})
        Me.cmsQuickDates.Name = "cmsQuickDates"
        Me.cmsQuickDateQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPrevious, Me.tsmiQCurrent, Me.tsmiQNext, Me.tsmiQFinancialYear, Me.tsmiQAll})
        Me.cmsQuickDateQ.Name = "cmsQuickDateQ"
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCurrent, Me.tsmiFinanNext})
        Me.tsmiQPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPreviousWeek, Me.tsmiQPreviousMonth, Me.tsmiQPreviousYear})
        Me.tsmiQCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQCurrentToday, Me.tsmiQCurrentWeek, Me.tsmiQCurrentMonth, Me.tsmiQCurrentYear})
        Me.tsmiQNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQNextWeek, Me.tsmiQNextMonth, Me.tsmiQNextYear})
        Me.tsmiQFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQFinancialYearPrevious, Me.tsmiQFinancialYearCurrent, Me.tsmiQFinancialYearNext})
        Me.tsddbFilter.DropDown = Me.cmsQuickDates
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsmiPrevious.Name = "tsmiPrevious"
        Me.tsmiPrevious.Text = "Previous"
        Me.tsmiCurrent.Name = "tsmiCurrent"
        Me.tsmiCurrent.Text = "Current"
        Me.tsmiNext.Name = "tsmiNext"
        Me.tsmiNext.Text = "Next"
        Me.tsmiFinancialYear.Name = "tsmiFinancialYear"
        Me.tsmiFinancialYear.Text = "Financial Year"
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Text = "All"
        Me.tsmiPreWeek.Name = "tsmiPreWeek"
        Me.tsmiPreWeek.Text = "Week"
        Me.tsmiPreMonth.Name = "tsmiPreMonth"
        Me.tsmiPreMonth.Text = "Month"
        Me.tsmiPreYear.Name = "tsmiPreYear"
        Me.tsmiPreYear.Text = "Year"
        Me.tsmiCurToday.Name = "tsmiCurToday"
        Me.tsmiCurToday.Text = "Today"
        Me.tsmiCurWeek.Name = "tsmiCurWeek"
        Me.tsmiCurWeek.Text = "Week"
        Me.tsmiCurMonth.Name = "tsmiCurMonth"
        Me.tsmiCurMonth.Text = "Month"
        Me.tsmiCurYear.Name = "tsmiCurYear"
        Me.tsmiCurYear.Text = "Year"
        Me.tsmiNextWeek.Name = "tsmiNextWeek"
        Me.tsmiNextWeek.Text = "Week"
        Me.tsmiNextMonth.Name = "tsmiNextMonth"
        Me.tsmiNextMonth.Text = "Month"
        Me.tsmiNextYear.Name = "tsmiNextYear"
        Me.tsmiNextYear.Text = "Year"
        Me.tsmiFinanPrevious.Name = "tsmiFinanPrevious"
        Me.tsmiFinanPrevious.Text = "Previous"
        Me.tsmiFinanCurrent.Name = "tsmiFinanCurrent"
        Me.tsmiFinanCurrent.Text = "Current"
        Me.tsmiFinanNext.Name = "tsmiFinanNext"
        Me.tsmiFinanNext.Text = "Next"
        Me.tsddbFilter.Name = "tsddbFilter"
        Me.tsddbFilter.Text = "Filter"
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Text = ""
        Me.tsbZoom.Name = "tsbZoom"
        Me.tsbZoom.Text = "Zoom"
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Text = ""
        Me.tsmiAdvanceFilter.Name = "tsmiAdvanceFilter"
        Me.tsmiAdvanceFilter.Text = "Custom"
        Me.tsbExportToPng.Name = "tsbExportToPng"
        Me.tsbExportToPng.Text = "Export To Png"
        Me.tsmiQPrevious.Name = "tsmiQPrevious"
        Me.tsmiQPrevious.Text = "Previous"
        Me.tsmiQPreviousWeek.Name = "tsmiQPreviousWeek"
        Me.tsmiQPreviousWeek.Text = "Week"
        Me.tsmiQPreviousMonth.Name = "tsmiQPreviousMonth"
        Me.tsmiQPreviousMonth.Text = "Month"
        Me.tsmiQPreviousYear.Name = "tsmiQPreviousYear"
        Me.tsmiQPreviousYear.Text = "Year"
        Me.tsmiQCurrent.Name = "tsmiQCurrent"
        Me.tsmiQCurrent.Text = "Current"
        Me.tsmiQCurrentToday.Name = "tsmiQCurrentToday"
        Me.tsmiQCurrentToday.Text = "Today"
        Me.tsmiQCurrentWeek.Name = "tsmiQCurrentWeek"
        Me.tsmiQCurrentWeek.Text = "Week"
        Me.tsmiQCurrentMonth.Name = "tsmiQCurrentMonth"
        Me.tsmiQCurrentMonth.Text = "Month"
        Me.tsmiQCurrentYear.Name = "tsmiQCurrentYear"
        Me.tsmiQCurrentYear.Text = "Year"
        Me.tsmiQNext.Name = "tsmiQNext"
        Me.tsmiQNext.Text = "Next"
        Me.tsmiQNextWeek.Name = "tsmiQNextWeek"
        Me.tsmiQNextWeek.Text = "Week"
        Me.tsmiQNextMonth.Name = "tsmiQNextMonth"
        Me.tsmiQNextMonth.Text = "Month"
        Me.tsmiQNextYear.Name = "tsmiQNextYear"
        Me.tsmiQNextYear.Text = "Year"
        Me.tsmiQFinancialYear.Name = "tsmiQFinancialYear"
        Me.tsmiQFinancialYear.Text = "Financial Year"
        Me.tsmiQFinancialYearPrevious.Name = "tsmiQFinancialYearPrevious"
        Me.tsmiQFinancialYearPrevious.Text = "Previous"
        Me.tsmiQFinancialYearCurrent.Name = "tsmiQFinancialYearCurrent"
        Me.tsmiQFinancialYearCurrent.Text = "Current"
        Me.tsmiQFinancialYearNext.Name = "tsmiQFinancialYearNext"
        Me.tsmiQFinancialYearNext.Text = "Next"
        Me.tsmiQAll.Name = "tsmiQAll"
        Me.tsmiQAll.Text = "All"
        '
        'tsMIS
        '
        Me.tsMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsMIS.Size = New System.Drawing.Size(1100, 25)
        Me.tsMIS.Name = "tsMIS"
        Me.tsMIS.Dock = System.Windows.Forms.DockStyle.Top
        '
        'uegbCustomSearch
        '
        Me.uegbCustomSearch.Location = New System.Drawing.Point(480, 35)
        Me.uegbCustomSearch.Size = New System.Drawing.Size(330, 150)
        Me.uegbCustomSearch.Name = "uegbCustomSearch"
        Me.uegbCustomSearch.Text = "Custom Date Filter"
        Me.uegbCustomSearch.ExpandedSize = New System.Drawing.Size(330, 150)
        Me.uegbCustomSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbCustomSearch.Visible = False
        '
        'pnlMisTitle
        '
        Me.pnlMisTitle.Location = New System.Drawing.Point(0, 27)
        Me.pnlMisTitle.Size = New System.Drawing.Size(1100, 48)
        Me.pnlMisTitle.Name = "pnlMisTitle"
        Me.pnlMisTitle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        '
        'tvMIS
        '
        Me.tvMIS.Location = New System.Drawing.Point(4, 80)
        Me.tvMIS.Size = New System.Drawing.Size(240, 560)
        Me.tvMIS.Name = "tvMIS"
        Me.tvMIS.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom
        Me.tvMIS.HideSelection = False
        '
        'ucMIS
        '
        Me.ucMIS.Location = New System.Drawing.Point(250, 80)
        Me.ucMIS.Size = New System.Drawing.Size(470, 330)
        Me.ucMIS.Name = "ucMIS"
        Me.ucMIS.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(726, 80)
        Me.Panel1.Size = New System.Drawing.Size(370, 330)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        '
        'grdMIS
        '
        Me.grdMIS.Location = New System.Drawing.Point(250, 416)
        Me.grdMIS.Size = New System.Drawing.Size(846, 220)
        Me.grdMIS.Name = "grdMIS"
        Me.grdMIS.AllowUserToAddRows = False
        Me.grdMIS.AllowUserToDeleteRows = False
        Me.grdMIS.ReadOnly = True
        Me.grdMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMIS.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(250, 646)
        Me.lblCount.Size = New System.Drawing.Size(50, 15)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Text = "Count"
        Me.lblCount.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'txtCount
        '
        Me.txtCount.Location = New System.Drawing.Point(305, 643)
        Me.txtCount.Size = New System.Drawing.Size(80, 20)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtCount.ReadOnly = True
        '
        'btnZoom
        '
        Me.btnZoom.Location = New System.Drawing.Point(395, 642)
        Me.btnZoom.Size = New System.Drawing.Size(80, 23)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Text = "Zoom"
        Me.btnZoom.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(480, 642)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'uegbExport
        '
        Me.uegbExport.Location = New System.Drawing.Point(600, 642)
        Me.uegbExport.Size = New System.Drawing.Size(100, 20)
        Me.uegbExport.Name = "uegbExport"
        Me.uegbExport.AllowUserToAddRows = False
        Me.uegbExport.AllowUserToDeleteRows = False
        Me.uegbExport.ReadOnly = True
        Me.uegbExport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.uegbExport.Visible = False
        Me.Controls.Add(Me.uegbExport)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnZoom)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.grdMIS)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ucMIS)
        Me.Controls.Add(Me.tvMIS)
        Me.Controls.Add(Me.pnlMisTitle)
        Me.Controls.Add(Me.uegbCustomSearch)
        Me.Controls.Add(Me.tsMIS)
        '
        'pbMIS
        '
        Me.pbMIS.Location = New System.Drawing.Point(4, 4)
        Me.pbMIS.Size = New System.Drawing.Size(40, 40)
        Me.pbMIS.Name = "pbMIS"
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(50, 4)
        Me.lblHeading.Size = New System.Drawing.Size(700, 20)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Text = ""
        '
        'lblFilteredBy
        '
        Me.lblFilteredBy.Location = New System.Drawing.Point(50, 26)
        Me.lblFilteredBy.Size = New System.Drawing.Size(700, 18)
        Me.lblFilteredBy.Name = "lblFilteredBy"
        Me.lblFilteredBy.Text = ""
        Me.pnlMisTitle.Controls.Add(Me.lblFilteredBy)
        Me.pnlMisTitle.Controls.Add(Me.lblHeading)
        Me.pnlMisTitle.Controls.Add(Me.pbMIS)
        '
        'ucLine
        '
        Me.ucLine.Location = New System.Drawing.Point(0, 0)
        Me.ucLine.Size = New System.Drawing.Size(370, 300)
        Me.ucLine.Name = "ucLine"
        Me.ucLine.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'pbLine
        '
        Me.pbLine.Location = New System.Drawing.Point(0, 300)
        Me.pbLine.Size = New System.Drawing.Size(370, 30)
        Me.pbLine.Name = "pbLine"
        Me.pbLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Controls.Add(Me.pbLine)
        Me.Panel1.Controls.Add(Me.ucLine)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(1, 22)
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(328, 127)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uegbCustomSearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        '
        'btncusClose
        '
        Me.btncusClose.Location = New System.Drawing.Point(300, 2)
        Me.btncusClose.Size = New System.Drawing.Size(24, 22)
        Me.btncusClose.Name = "btncusClose"
        Me.btncusClose.Text = "X"
        '
        'lblCustomTitle
        '
        Me.lblCustomTitle.Location = New System.Drawing.Point(8, 6)
        Me.lblCustomTitle.Size = New System.Drawing.Size(280, 15)
        Me.lblCustomTitle.Name = "lblCustomTitle"
        Me.lblCustomTitle.Text = ""
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(8, 36)
        Me.lblFromDate.Size = New System.Drawing.Size(40, 15)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Text = "From"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(50, 32)
        Me.dtpFromDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(176, 36)
        Me.lblToDate.Size = New System.Drawing.Size(25, 15)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(200, 32)
        Me.dtpToDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        '
        'btnDates
        '
        Me.btnDates.Location = New System.Drawing.Point(50, 64)
        Me.btnDates.Size = New System.Drawing.Size(40, 23)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Text = "..."
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(240, 64)
        Me.btnShow.Size = New System.Drawing.Size(80, 23)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Text = "Show"
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShow)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnDates)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpFromDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblFromDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblCustomTitle)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btncusClose)
        '
        'frmMyMIS
        '
        Me.ClientSize = New System.Drawing.Size(1100, 680)
        Me.KeyPreview = True
        Me.Name = "frmMyMIS"
        Me.Text = "MIS"
        CType(Me.uegbCustomSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
