<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyReport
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
        Me.components = New System.ComponentModel.Container()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Month", 0)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Lead", 1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Count", 2)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Amount", 3)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Won", 4)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Won Count", 5)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Won Amount", 6)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost", 7)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost Count", 8)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost Amount", 9)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled", 10)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled Count", 11)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled Amount", 12)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsMonthlyReport = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tsddbFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmsMonthlyReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.tsmiFinanCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.grdMonthlyReport = New System.Windows.Forms.DataGridView()
        Me.dtpFromMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblFromMonth = New System.Windows.Forms.Label()
        Me.lblToMonth = New System.Windows.Forms.Label()
        Me.dtpToMonth = New System.Windows.Forms.DateTimePicker()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.ugeeMonthlyReport = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ugMonthlyReport = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnDates = New System.Windows.Forms.Button()
        Me.ttMonthlyReport = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lblMonthlyRptGridLabel = New System.Windows.Forms.Label()
        Me.chkEnableGrandSummary = New System.Windows.Forms.CheckBox()
        Me.tsMonthlyReport.SuspendLayout
        Me.cmsMonthlyReport.SuspendLayout
        CType(Me.grdMonthlyReport,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ugMonthlyReport,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'tsMonthlyReport
        '
        Me.tsMonthlyReport.BackColor = System.Drawing.Color.White
        Me.tsMonthlyReport.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsMonthlyReport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMonthlyReport.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.tsMonthlyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.tsddbFilter, Me.tsbExportToExcel, Me.tspIcon, Me.tsptitle})
        Me.tsMonthlyReport.Location = New System.Drawing.Point(0, 0)
        Me.tsMonthlyReport.Name = "tsMonthlyReport"
        Me.tsMonthlyReport.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tsMonthlyReport.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMonthlyReport.Size = New System.Drawing.Size(1022, 54)
        Me.tsMonthlyReport.TabIndex = 17
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12!)
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 42)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'tsddbFilter
        '
        Me.tsddbFilter.DropDown = Me.cmsMonthlyReport
        Me.tsddbFilter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tsddbFilter.Image = My.Resources.Resources.Calendar_2018
        Me.tsddbFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbFilter.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsddbFilter.Name = "tsddbFilter"
        Me.tsddbFilter.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsddbFilter.ShowDropDownArrow = false
        Me.tsddbFilter.Size = New System.Drawing.Size(91, 42)
        Me.tsddbFilter.Text = "Date Filter"
        Me.tsddbFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsddbFilter.ToolTipText = "Date Filter (Ctrl D)"
        '
        'cmsMonthlyReport
        '
        Me.cmsMonthlyReport.BackColor = System.Drawing.Color.White
        Me.cmsMonthlyReport.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmsMonthlyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll})
        Me.cmsMonthlyReport.Name = "cmsMonthlyReport"
        Me.cmsMonthlyReport.OwnerItem = Me.tsddbFilter
        Me.cmsMonthlyReport.ShowImageMargin = false
        Me.cmsMonthlyReport.Size = New System.Drawing.Size(143, 114)
        '
        'tsmiPrevious
        '
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiPrevious.Name = "tsmiPrevious"
        Me.tsmiPrevious.Size = New System.Drawing.Size(142, 22)
        Me.tsmiPrevious.Text = "Previous"
        '
        'tsmiPreWeek
        '
        Me.tsmiPreWeek.Name = "tsmiPreWeek"
        Me.tsmiPreWeek.Size = New System.Drawing.Size(117, 22)
        Me.tsmiPreWeek.Text = "Week"
        '
        'tsmiPreMonth
        '
        Me.tsmiPreMonth.Name = "tsmiPreMonth"
        Me.tsmiPreMonth.Size = New System.Drawing.Size(117, 22)
        Me.tsmiPreMonth.Text = "Month"
        '
        'tsmiPreYear
        '
        Me.tsmiPreYear.Name = "tsmiPreYear"
        Me.tsmiPreYear.Size = New System.Drawing.Size(117, 22)
        Me.tsmiPreYear.Text = "Year"
        '
        'tsmiCurrent
        '
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiCurrent.Name = "tsmiCurrent"
        Me.tsmiCurrent.Size = New System.Drawing.Size(142, 22)
        Me.tsmiCurrent.Text = "Current"
        '
        'tsmiCurToday
        '
        Me.tsmiCurToday.Name = "tsmiCurToday"
        Me.tsmiCurToday.Size = New System.Drawing.Size(117, 22)
        Me.tsmiCurToday.Text = "Today"
        '
        'tsmiCurWeek
        '
        Me.tsmiCurWeek.Name = "tsmiCurWeek"
        Me.tsmiCurWeek.Size = New System.Drawing.Size(117, 22)
        Me.tsmiCurWeek.Text = "Week"
        '
        'tsmiCurMonth
        '
        Me.tsmiCurMonth.Name = "tsmiCurMonth"
        Me.tsmiCurMonth.Size = New System.Drawing.Size(117, 22)
        Me.tsmiCurMonth.Text = "Month"
        '
        'tsmiCurYear
        '
        Me.tsmiCurYear.Name = "tsmiCurYear"
        Me.tsmiCurYear.Size = New System.Drawing.Size(117, 22)
        Me.tsmiCurYear.Text = "Year"
        '
        'tsmiNext
        '
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiNext.Name = "tsmiNext"
        Me.tsmiNext.Size = New System.Drawing.Size(142, 22)
        Me.tsmiNext.Text = "Next"
        '
        'tsmiNextWeek
        '
        Me.tsmiNextWeek.Name = "tsmiNextWeek"
        Me.tsmiNextWeek.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNextWeek.Text = "Week"
        '
        'tsmiNextMonth
        '
        Me.tsmiNextMonth.Name = "tsmiNextMonth"
        Me.tsmiNextMonth.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNextMonth.Text = "Month"
        '
        'tsmiNextYear
        '
        Me.tsmiNextYear.Name = "tsmiNextYear"
        Me.tsmiNextYear.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNextYear.Text = "Year"
        '
        'tsmiFinancialYear
        '
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCurrent, Me.tsmiFinanNext})
        Me.tsmiFinancialYear.Name = "tsmiFinancialYear"
        Me.tsmiFinancialYear.Size = New System.Drawing.Size(142, 22)
        Me.tsmiFinancialYear.Text = "Financial Year"
        '
        'tsmiFinanPrevious
        '
        Me.tsmiFinanPrevious.Name = "tsmiFinanPrevious"
        Me.tsmiFinanPrevious.Size = New System.Drawing.Size(131, 22)
        Me.tsmiFinanPrevious.Text = "Previous"
        '
        'tsmiFinanCurrent
        '
        Me.tsmiFinanCurrent.Name = "tsmiFinanCurrent"
        Me.tsmiFinanCurrent.Size = New System.Drawing.Size(131, 22)
        Me.tsmiFinanCurrent.Text = "Current"
        '
        'tsmiFinanNext
        '
        Me.tsmiFinanNext.Name = "tsmiFinanNext"
        Me.tsmiFinanNext.Size = New System.Drawing.Size(131, 22)
        Me.tsmiFinanNext.Text = "Next"
        '
        'tsmiAll
        '
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Size = New System.Drawing.Size(142, 22)
        Me.tsmiAll.Text = "All"
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.Font = New System.Drawing.Font("Tahoma", 9!)
        Me.tsbExportToExcel.Image = My.Resources.Resources.Excel_2018_new
        Me.tsbExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportToExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbExportToExcel.Size = New System.Drawing.Size(118, 44)
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsbExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbExportToExcel.ToolTipText = "Export To Excel (Ctrl E)"
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(118, 42)
        Me.tsptitle.Text = "Monthly Report"
        '
        'tspIcon
        '
        Me.tspIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tspIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspIcon.Image = My.Resources.Resources.OrgMenu2018a
        Me.tspIcon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Size = New System.Drawing.Size(22, 42)
        '
        'grdMonthlyReport
        '
        Me.grdMonthlyReport.AllowUserToAddRows = false
        Me.grdMonthlyReport.AllowUserToDeleteRows = false
        Me.grdMonthlyReport.AllowUserToOrderColumns = true
        Me.grdMonthlyReport.AllowUserToResizeRows = false
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer))
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMonthlyReport.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.grdMonthlyReport.BackgroundColor = System.Drawing.Color.White
        Me.grdMonthlyReport.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdMonthlyReport.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer))
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer))
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMonthlyReport.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.grdMonthlyReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMonthlyReport.EnableHeadersVisualStyles = false
        Me.grdMonthlyReport.GridColor = System.Drawing.Color.Gray
        Me.grdMonthlyReport.Location = New System.Drawing.Point(740, 70)
        Me.grdMonthlyReport.MultiSelect = false
        Me.grdMonthlyReport.Name = "grdMonthlyReport"
        Me.grdMonthlyReport.ReadOnly = true
        Me.grdMonthlyReport.RowHeadersVisible = false
        dataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer), CType(CType(233,Byte),Integer))
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMonthlyReport.RowsDefaultCellStyle = dataGridViewCellStyle3
        Me.grdMonthlyReport.RowTemplate.Height = 18
        Me.grdMonthlyReport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMonthlyReport.Size = New System.Drawing.Size(130, 51)
        Me.grdMonthlyReport.TabIndex = 29
        Me.grdMonthlyReport.Visible = false
        '
        'dtpFromMonth
        '
        Me.dtpFromMonth.CustomFormat = "MMM - yyyy"
        Me.dtpFromMonth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtpFromMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromMonth.Location = New System.Drawing.Point(109, 70)
        Me.dtpFromMonth.Name = "dtpFromMonth"
        Me.dtpFromMonth.Size = New System.Drawing.Size(130, 23)
        Me.dtpFromMonth.TabIndex = 1
        '
        'lblFromMonth
        '
        Me.lblFromMonth.AutoSize = true
        Me.lblFromMonth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFromMonth.Location = New System.Drawing.Point(23, 74)
        Me.lblFromMonth.Name = "lblFromMonth"
        Me.lblFromMonth.Size = New System.Drawing.Size(86, 16)
        Me.lblFromMonth.TabIndex = 32
        Me.lblFromMonth.Text = "From Month"
        '
        'lblToMonth
        '
        Me.lblToMonth.AutoSize = true
        Me.lblToMonth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblToMonth.Location = New System.Drawing.Point(245, 74)
        Me.lblToMonth.Name = "lblToMonth"
        Me.lblToMonth.Size = New System.Drawing.Size(24, 16)
        Me.lblToMonth.TabIndex = 33
        Me.lblToMonth.Text = "To"
        '
        'dtpToMonth
        '
        Me.dtpToMonth.CustomFormat = "MMM - yyyy"
        Me.dtpToMonth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtpToMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToMonth.Location = New System.Drawing.Point(272, 70)
        Me.dtpToMonth.Name = "dtpToMonth"
        Me.dtpToMonth.Size = New System.Drawing.Size(130, 23)
        Me.dtpToMonth.TabIndex = 2
        '
        'btnShow
        '
        Me.btnShow.AutoSize = true
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(37,Byte),Integer), CType(CType(107,Byte),Integer), CType(CType(142,Byte),Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(409, 69)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(102, 26)
        Me.btnShow.TabIndex = 4
        Me.btnShow.Text = "Show Report"
        Me.btnShow.UseVisualStyleBackColor = false
        '
        'ugMonthlyReport
        '
        Me.ugMonthlyReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer))
        Me.ugMonthlyReport.DisplayLayout.Appearance = Appearance1
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance2.TextHAlignAsString = "Left"
        UltraGridColumn1.CellAppearance = Appearance2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(127, 0)
        UltraGridColumn1.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 52)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 4
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(250, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.Caption = "Count"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(139, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Caption = "Value"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(142, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.Caption = "Count"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(148, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.Caption = "Value"
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(149, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.Caption = "Count"
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(146, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.Caption = "Value"
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(143, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn11.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn11.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn11.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(275, 0)
        UltraGridColumn11.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn11.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Caption = "Count"
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn12.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn12.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(136, 0)
        UltraGridColumn12.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn12.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.Caption = "Value"
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn13.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn13.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(139, 0)
        UltraGridColumn13.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn13.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
        UltraGridBand1.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.None
        UltraGridBand1.SummaryFooterCaption = "Total"
        UltraGridBand1.UseRowLayout = True
        Me.ugMonthlyReport.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ugMonthlyReport.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ugMonthlyReport.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer))
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.Appearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.Gray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Appearance7.ForeColor = System.Drawing.Color.DimGray
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.ugMonthlyReport.DisplayLayout.MaxColScrollRegions = 1
        Me.ugMonthlyReport.DisplayLayout.MaxRowScrollRegions = 1
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ugMonthlyReport.DisplayLayout.Override.ActiveCellAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.LightGray
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.ugMonthlyReport.DisplayLayout.Override.ActiveRowAppearance = Appearance9
        Me.ugMonthlyReport.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugMonthlyReport.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugMonthlyReport.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.ugMonthlyReport.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugMonthlyReport.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ugMonthlyReport.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.ugMonthlyReport.DisplayLayout.Override.CellAppearance = Appearance11
        Me.ugMonthlyReport.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ugMonthlyReport.DisplayLayout.Override.CellPadding = 0
        Me.ugMonthlyReport.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.Gray
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.Override.GroupByRowAppearance = Appearance4
        Appearance13.BackColor = System.Drawing.Color.Red
        Me.ugMonthlyReport.DisplayLayout.Override.GroupBySummaryValueAppearance = Appearance13
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(117,Byte),Integer), CType(CType(117,Byte),Integer), CType(CType(117,Byte),Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer), CType(CType(103,Byte),Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.SizeInPoints = 9.0!
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlignAsString = "Center"
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.TextHAlignAsString = "Right"
        Me.ugMonthlyReport.DisplayLayout.Override.RowAppearance = Appearance12
        Appearance14.BackColor = System.Drawing.Color.Silver
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugMonthlyReport.DisplayLayout.Override.RowSelectorAppearance = Appearance14
        Me.ugMonthlyReport.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ugMonthlyReport.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Me.ugMonthlyReport.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ugMonthlyReport.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ugMonthlyReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ugMonthlyReport.Location = New System.Drawing.Point(23, 169)
        Me.ugMonthlyReport.Name = "ugMonthlyReport"
        Me.ugMonthlyReport.Size = New System.Drawing.Size(958, 476)
        Me.ugMonthlyReport.TabIndex = 7
        '
        'btnDates
        '
        Me.btnDates.AutoSize = true
        Me.btnDates.ContextMenuStrip = Me.cmsMonthlyReport
        Me.btnDates.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.btnDates.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(244,Byte),Integer), CType(CType(244,Byte),Integer))
        Me.btnDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDates.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(517, 68)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(41, 28)
        Me.btnDates.TabIndex = 5
        Me.btnDates.Text = "Q"
        Me.ttMonthlyReport.SetToolTip(Me.btnDates, "Quick Link")
        Me.btnDates.UseVisualStyleBackColor = true
        Me.btnDates.Visible = false
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.White
        Me.cboTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cboTeam.FormattingEnabled = true
        Me.cboTeam.Location = New System.Drawing.Point(109, 100)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(293, 24)
        Me.cboTeam.TabIndex = 3
        Me.cboTeam.Visible = false
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = true
        Me.lblTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTeam.Location = New System.Drawing.Point(23, 103)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(43, 16)
        Me.lblTeam.TabIndex = 679
        Me.lblTeam.Text = "Team"
        Me.lblTeam.Visible = false
        '
        'lblMonthlyRptGridLabel
        '
        Me.lblMonthlyRptGridLabel.AutoSize = true
        Me.lblMonthlyRptGridLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblMonthlyRptGridLabel.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblMonthlyRptGridLabel.ForeColor = System.Drawing.Color.Black
        Me.lblMonthlyRptGridLabel.Location = New System.Drawing.Point(25, 146)
        Me.lblMonthlyRptGridLabel.Name = "lblMonthlyRptGridLabel"
        Me.lblMonthlyRptGridLabel.Size = New System.Drawing.Size(94, 16)
        Me.lblMonthlyRptGridLabel.TabIndex = 680
        Me.lblMonthlyRptGridLabel.Text = "Monthly Report"
        Me.lblMonthlyRptGridLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEnableGrandSummary
        '
        Me.chkEnableGrandSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.chkEnableGrandSummary.AutoSize = true
        Me.chkEnableGrandSummary.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkEnableGrandSummary.Location = New System.Drawing.Point(867, 146)
        Me.chkEnableGrandSummary.Name = "chkEnableGrandSummary"
        Me.chkEnableGrandSummary.Size = New System.Drawing.Size(118, 20)
        Me.chkEnableGrandSummary.TabIndex = 6
        Me.chkEnableGrandSummary.Text = "Show Summary"
        Me.chkEnableGrandSummary.UseVisualStyleBackColor = true
        '
        'frmMonthlyReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = true
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 666)
        Me.Controls.Add(Me.chkEnableGrandSummary)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.grdMonthlyReport)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.ugMonthlyReport)
        Me.Controls.Add(Me.lblFromMonth)
        Me.Controls.Add(Me.dtpToMonth)
        Me.Controls.Add(Me.lblToMonth)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.tsMonthlyReport)
        Me.Controls.Add(Me.dtpFromMonth)
        Me.Controls.Add(Me.lblMonthlyRptGridLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = true
        Me.Name = "frmMonthlyReport"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Monthly Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMonthlyReport.ResumeLayout(false)
        Me.tsMonthlyReport.PerformLayout
        Me.cmsMonthlyReport.ResumeLayout(false)
        CType(Me.grdMonthlyReport,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ugMonthlyReport,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents tsMonthlyReport As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdMonthlyReport As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFromMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromMonth As System.Windows.Forms.Label
    Friend WithEvents lblToMonth As System.Windows.Forms.Label
    Friend WithEvents dtpToMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents ugeeMonthlyReport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ugMonthlyReport As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents ttMonthlyReport As System.Windows.Forms.ToolTip
    Friend WithEvents cmsMonthlyReport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents tsddbFilter As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiPreWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblMonthlyRptGridLabel As System.Windows.Forms.Label
    Friend WithEvents chkEnableGrandSummary As System.Windows.Forms.CheckBox
End Class
