' InitializeComponent for frmEnquiryHistory, written plainly from the controls its pieces declare and the way its code uses them.
Partial Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.txtPaymentRemarks = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtStatusRemarks = New System.Windows.Forms.TextBox()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblDateStatus = New System.Windows.Forms.Label()
        Me.grdEnquiry = New ClsGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ErrEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblstatusRemarks = New System.Windows.Forms.Label()
        Me.btnViewFTP = New System.Windows.Forms.Button()
        Me.lblFTP = New System.Windows.Forms.Label()
        Me.lblQuotation = New System.Windows.Forms.Label()
        Me.grdQuotation = New ClsGridView()
        Me.utcEnquiryHistory = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnViewQuotation = New System.Windows.Forms.Button()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblReAssignDetails = New System.Windows.Forms.Label()
        Me.grdReAssign = New ClsGridView()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.btnmnuAttachViewfile = New System.Windows.Forms.Button()
        Me.cmsAttachment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnmnuQuoView = New System.Windows.Forms.Button()
        Me.cmsQuotation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmQuoView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tooltipEnquiryHistory = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdFTP = New ClsGridView()
        Me.btnmnuCmsFtp = New System.Windows.Forms.Button()
        Me.cmsAttachmentSFtp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewFileAttachS = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkShowNextDetail = New System.Windows.Forms.CheckBox()
        Me.grdFollowUp = New ClsGridView()
        Me.txtNextFollowupTime = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupRemarks = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupDate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblNextDate = New System.Windows.Forms.Label()
        Me.txtNextFollowupTime_Old = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupRemarks_OLD = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupDate_Old = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblNextFollowupDetails = New System.Windows.Forms.Label()
        Me.grdAttachment = New ClsGridView()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.txtEnqStage = New System.Windows.Forms.TextBox()
        Me.lblEnqStage = New System.Windows.Forms.Label()
        Me.picCustomer = New System.Windows.Forms.PictureBox()
        Me.lblFollowupDetails = New System.Windows.Forms.Label()
        Me.txtEnqRegion = New System.Windows.Forms.TextBox()
        Me.lblEnqRegion = New System.Windows.Forms.Label()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.txtTentClosureDate = New System.Windows.Forms.TextBox()
        Me.lblTentClosureDate = New System.Windows.Forms.Label()
        Me.txtEnqType = New System.Windows.Forms.TextBox()
        Me.lblEnqType = New System.Windows.Forms.Label()
        Me.lblLeadHistoryGridLabel = New System.Windows.Forms.Label()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.txtAssignedTo = New System.Windows.Forms.TextBox()
        Me.lblAssignedTo = New System.Windows.Forms.Label()
        Me.txtTeam = New System.Windows.Forms.TextBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdLeadContacts = New ClsGridView()
        Me.lblLeadContacts = New System.Windows.Forms.Label()
        Me.lblClosureStatus = New System.Windows.Forms.Label()
        Me.pbClosure = New System.Windows.Forms.PictureBox()
        Me.tsddbPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWonPlainPaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWonLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistoryPlainPaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistoryLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLeadTotal = New System.Windows.Forms.Label()
        Me.tsbFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.uegbDateFilter = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel3 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnCloseFilter = New System.Windows.Forms.Button()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.cboDateFilter = New System.Windows.Forms.ComboBox()
        Me.txtDateFilterName = New System.Windows.Forms.TextBox()
        Me.lblDateFilterName = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.btnDateFilterSearch = New System.Windows.Forms.Button()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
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
        Me.ultraSearchGrpBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lstProdEnquiry = New System.Windows.Forms.ListBox()
        Me.lblProEnquiryFor = New System.Windows.Forms.Label()
        Me.txtEnqContact = New System.Windows.Forms.TextBox()
        Me.txtEnqEmailid = New System.Windows.Forms.TextBox()
        Me.txtEnqTeleNo = New System.Windows.Forms.TextBox()
        Me.txtEnqName = New System.Windows.Forms.TextBox()
        Me.lblEmailId = New System.Windows.Forms.Label()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.dtpClosureDate1 = New System.Windows.Forms.DateTimePicker()
        Me.lblClosureDate = New System.Windows.Forms.Label()
        Me.txtEnqTime = New System.Windows.Forms.TextBox()
        Me.txtEnqDate = New System.Windows.Forms.TextBox()
        Me.txtCustomerType = New System.Windows.Forms.TextBox()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.txtAttendedBy = New System.Windows.Forms.TextBox()
        Me.txtReferredBy = New System.Windows.Forms.TextBox()
        Me.lblAttendedBy = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblReferredby = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtMore_ContactPerson = New System.Windows.Forms.TextBox()
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
        Me.lblCustType = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblEnqTime = New System.Windows.Forms.Label()
        Me.lblEnqDate = New System.Windows.Forms.Label()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grdProductDetails = New ClsGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.bntViewLinkfile = New System.Windows.Forms.Button()
        Me.grdFollowupLink = New ClsGridView()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtStatusDate = New System.Windows.Forms.TextBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.txtOstatus = New System.Windows.Forms.TextBox()
        Me.grdOrderProduct = New ClsGridView()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtIncentive = New System.Windows.Forms.TextBox()
        Me.txtTotalAmt = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtAmountPaid = New System.Windows.Forms.TextBox()
        Me.grpPayment = New System.Windows.Forms.GroupBox()
        Me.txtPaymentdate = New System.Windows.Forms.TextBox()
        Me.txtPaymentType = New System.Windows.Forms.TextBox()
        Me.tsmiQNextWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQNextYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQFinancialYearNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQAll = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tsmiFinanCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCustom = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.utcEnquiryHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraSearchGrpBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnShowSearch, Me.tsbFilter, Me.tsddbPrint, Me.btnClose, Me.tspIcon, Me.tsptitle})
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll, Me.tsmiCustom})
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.cmsQuickDateQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPrevious, Me.tsmiQCurrent, Me.tsmiQNext, Me.tsmiQFinancialYear, Me.tsmiQAll})
        Me.cmsQuickDateQ.Name = "cmsQuickDateQ"
        Me.cmsAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewFile})
        Me.cmsAttachment.Name = "cmsAttachment"
        Me.cmsQuotation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmQuoView})
        Me.cmsQuotation.Name = "cmsQuotation"
        Me.cmsAttachmentSFtp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewFileAttachS})
        Me.cmsAttachmentSFtp.Name = "cmsAttachmentSFtp"
        Me.tsddbPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWon, Me.tsmiHistory})
        Me.tsmiWon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWonPlainPaper, Me.tsmiWonLetterHead})
        Me.tsmiHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHistoryPlainPaper, Me.tsmiHistoryLetterHead})
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCurrent, Me.tsmiFinanNext})
        Me.tsmiQPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPreviousWeek, Me.tsmiQPreviousMonth, Me.tsmiQPreviousYear})
        Me.tsmiQCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQCurrentToday, Me.tsmiQCurrentWeek, Me.tsmiQCurrentMonth, Me.tsmiQCurrentYear})
        Me.tsmiQNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQNextWeek, Me.tsmiQNextMonth, Me.tsmiQNextYear})
        Me.tsmiQFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQFinancialYearPrevious, Me.tsmiQFinancialYearCurrent, Me.tsmiQFinancialYearNext})
        Me.tsbFilter.DropDown = Me.Cmsquickdates
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        Me.btnShowSearch.Name = "btnShowSearch"
        Me.btnShowSearch.Text = "Search"
        Me.tsmViewFile.Name = "tsmViewFile"
        Me.tsmViewFile.Text = "View File"
        Me.tsmQuoView.Name = "tsmQuoView"
        Me.tsmQuoView.Text = "View Quotation"
        Me.tsmViewFileAttachS.Name = "tsmViewFileAttachS"
        Me.tsmViewFileAttachS.Text = "View File"
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Text = ""
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Text = ""
        Me.tsddbPrint.Name = "tsddbPrint"
        Me.tsddbPrint.Text = "Print"
        Me.tsmiWon.Name = "tsmiWon"
        Me.tsmiWon.Text = "Won"
        Me.tsmiWonPlainPaper.Name = "tsmiWonPlainPaper"
        Me.tsmiWonPlainPaper.Text = "Plain Paper"
        Me.tsmiWonLetterHead.Name = "tsmiWonLetterHead"
        Me.tsmiWonLetterHead.Text = "Letter Head"
        Me.tsmiHistory.Name = "tsmiHistory"
        Me.tsmiHistory.Text = "History"
        Me.tsmiHistoryPlainPaper.Name = "tsmiHistoryPlainPaper"
        Me.tsmiHistoryPlainPaper.Text = "Plain Paper"
        Me.tsmiHistoryLetterHead.Name = "tsmiHistoryLetterHead"
        Me.tsmiHistoryLetterHead.Text = "Letter Head"
        Me.tsbFilter.Name = "tsbFilter"
        Me.tsbFilter.Text = "Filter"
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
        Me.tsmiPrevious.Name = "tsmiPrevious"
        Me.tsmiPrevious.Text = "Previous"
        Me.tsmiPreWeek.Name = "tsmiPreWeek"
        Me.tsmiPreWeek.Text = "Week"
        Me.tsmiPreMonth.Name = "tsmiPreMonth"
        Me.tsmiPreMonth.Text = "Month"
        Me.tsmiPreYear.Name = "tsmiPreYear"
        Me.tsmiPreYear.Text = "Year"
        Me.tsmiCurrent.Name = "tsmiCurrent"
        Me.tsmiCurrent.Text = "Current"
        Me.tsmiCurToday.Name = "tsmiCurToday"
        Me.tsmiCurToday.Text = "Today"
        Me.tsmiCurWeek.Name = "tsmiCurWeek"
        Me.tsmiCurWeek.Text = "Week"
        Me.tsmiCurMonth.Name = "tsmiCurMonth"
        Me.tsmiCurMonth.Text = "Month"
        Me.tsmiCurYear.Name = "tsmiCurYear"
        Me.tsmiCurYear.Text = "Year"
        Me.tsmiNext.Name = "tsmiNext"
        Me.tsmiNext.Text = "Next"
        Me.tsmiNextWeek.Name = "tsmiNextWeek"
        Me.tsmiNextWeek.Text = "Week"
        Me.tsmiNextMonth.Name = "tsmiNextMonth"
        Me.tsmiNextMonth.Text = "Month"
        Me.tsmiNextYear.Name = "tsmiNextYear"
        Me.tsmiNextYear.Text = "Year"
        Me.tsmiFinancialYear.Name = "tsmiFinancialYear"
        Me.tsmiFinancialYear.Text = "Financial Year"
        Me.tsmiFinanPrevious.Name = "tsmiFinanPrevious"
        Me.tsmiFinanPrevious.Text = "Previous"
        Me.tsmiFinanCurrent.Name = "tsmiFinanCurrent"
        Me.tsmiFinanCurrent.Text = "Current"
        Me.tsmiFinanNext.Name = "tsmiFinanNext"
        Me.tsmiFinanNext.Text = "Next"
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Text = "All"
        Me.tsmiCustom.Name = "tsmiCustom"
        Me.tsmiCustom.Text = "Custom"
        '
        'TlStrip
        '
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Size = New System.Drawing.Size(1250, 25)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Dock = System.Windows.Forms.DockStyle.Top
        '
        'ultraSearchGrpBox
        '
        Me.ultraSearchGrpBox.Location = New System.Drawing.Point(500, 35)
        Me.ultraSearchGrpBox.Size = New System.Drawing.Size(320, 260)
        Me.ultraSearchGrpBox.Name = "ultraSearchGrpBox"
        Me.ultraSearchGrpBox.Text = "Search"
        Me.ultraSearchGrpBox.ExpandedSize = New System.Drawing.Size(320, 260)
        Me.ultraSearchGrpBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.ultraSearchGrpBox.Visible = False
        '
        'uegbDateFilter
        '
        Me.uegbDateFilter.Location = New System.Drawing.Point(350, 35)
        Me.uegbDateFilter.Size = New System.Drawing.Size(420, 170)
        Me.uegbDateFilter.Name = "uegbDateFilter"
        Me.uegbDateFilter.Text = "Date Filter"
        Me.uegbDateFilter.ExpandedSize = New System.Drawing.Size(420, 170)
        Me.uegbDateFilter.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbDateFilter.Visible = False
        '
        'lblLeadHistoryGridLabel
        '
        Me.lblLeadHistoryGridLabel.Location = New System.Drawing.Point(4, 30)
        Me.lblLeadHistoryGridLabel.Size = New System.Drawing.Size(120, 15)
        Me.lblLeadHistoryGridLabel.Name = "lblLeadHistoryGridLabel"
        Me.lblLeadHistoryGridLabel.Text = "Leads"
        '
        'lblLeadTotal
        '
        Me.lblLeadTotal.Location = New System.Drawing.Point(130, 30)
        Me.lblLeadTotal.Size = New System.Drawing.Size(500, 15)
        Me.lblLeadTotal.Name = "lblLeadTotal"
        Me.lblLeadTotal.Text = ""
        '
        'grdEnquiry
        '
        Me.grdEnquiry.Location = New System.Drawing.Point(4, 48)
        Me.grdEnquiry.Size = New System.Drawing.Size(690, 300)
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.ReadOnly = True
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(710, 51)
        Me.lblName.Size = New System.Drawing.Size(110, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name"
        '
        'txtEnqName
        '
        Me.txtEnqName.Location = New System.Drawing.Point(825, 48)
        Me.txtEnqName.Size = New System.Drawing.Size(140, 20)
        Me.txtEnqName.Name = "txtEnqName"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.Location = New System.Drawing.Point(710, 78)
        Me.lblContactPerson.Size = New System.Drawing.Size(110, 15)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtEnqContact
        '
        Me.txtEnqContact.Location = New System.Drawing.Point(825, 75)
        Me.txtEnqContact.Size = New System.Drawing.Size(140, 20)
        Me.txtEnqContact.Name = "txtEnqContact"
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(710, 105)
        Me.lblTelephone.Size = New System.Drawing.Size(110, 15)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Text = "Telephone"
        '
        'txtEnqTeleNo
        '
        Me.txtEnqTeleNo.Location = New System.Drawing.Point(825, 102)
        Me.txtEnqTeleNo.Size = New System.Drawing.Size(140, 20)
        Me.txtEnqTeleNo.Name = "txtEnqTeleNo"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(710, 132)
        Me.Label25.Size = New System.Drawing.Size(110, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Mobile"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(825, 129)
        Me.txtMobile.Size = New System.Drawing.Size(140, 20)
        Me.txtMobile.Name = "txtMobile"
        '
        'lblRegion
        '
        Me.lblRegion.Location = New System.Drawing.Point(710, 159)
        Me.lblRegion.Size = New System.Drawing.Size(110, 15)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Text = "Region"
        '
        'txtRegion
        '
        Me.txtRegion.Location = New System.Drawing.Point(825, 156)
        Me.txtRegion.Size = New System.Drawing.Size(140, 20)
        Me.txtRegion.Name = "txtRegion"
        '
        'lblEmailId
        '
        Me.lblEmailId.Location = New System.Drawing.Point(710, 186)
        Me.lblEmailId.Size = New System.Drawing.Size(110, 15)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Text = "Email Id"
        '
        'txtEnqEmailid
        '
        Me.txtEnqEmailid.Location = New System.Drawing.Point(825, 183)
        Me.txtEnqEmailid.Size = New System.Drawing.Size(140, 20)
        Me.txtEnqEmailid.Name = "txtEnqEmailid"
        '
        'lblProEnquiryFor
        '
        Me.lblProEnquiryFor.Location = New System.Drawing.Point(710, 213)
        Me.lblProEnquiryFor.Size = New System.Drawing.Size(110, 15)
        Me.lblProEnquiryFor.Name = "lblProEnquiryFor"
        Me.lblProEnquiryFor.Text = "Product"
        '
        'lstProdEnquiry
        '
        Me.lstProdEnquiry.Location = New System.Drawing.Point(825, 210)
        Me.lstProdEnquiry.Size = New System.Drawing.Size(140, 60)
        Me.lstProdEnquiry.Name = "lstProdEnquiry"
        '
        'utcEnquiryHistory
        '
        Me.utcEnquiryHistory.Location = New System.Drawing.Point(4, 354)
        Me.utcEnquiryHistory.Size = New System.Drawing.Size(1242, 402)
        Me.utcEnquiryHistory.Name = "utcEnquiryHistory"
        Me.utcEnquiryHistory.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.Controls.Add(Me.utcEnquiryHistory)
        Me.Controls.Add(Me.lstProdEnquiry)
        Me.Controls.Add(Me.lblProEnquiryFor)
        Me.Controls.Add(Me.txtEnqEmailid)
        Me.Controls.Add(Me.lblEmailId)
        Me.Controls.Add(Me.txtRegion)
        Me.Controls.Add(Me.lblRegion)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtEnqTeleNo)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtEnqContact)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.txtEnqName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.lblLeadTotal)
        Me.Controls.Add(Me.lblLeadHistoryGridLabel)
        Me.Controls.Add(Me.uegbDateFilter)
        Me.Controls.Add(Me.ultraSearchGrpBox)
        Me.Controls.Add(Me.TlStrip)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1, 1)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Location = New System.Drawing.Point(0, 0)
        Me.utpcGeneral.Size = New System.Drawing.Size(1242, 380)
        Me.utpcGeneral.Name = "utpcGeneral"
        '
        'utpcTeam
        '
        Me.utpcTeam.Location = New System.Drawing.Point(0, 0)
        Me.utpcTeam.Size = New System.Drawing.Size(1242, 380)
        Me.utpcTeam.Name = "utpcTeam"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(1242, 380)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl8)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl7)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl6)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl5)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl4)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl3)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl2)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl1)
        Me.utcEnquiryHistory.Controls.Add(Me.utpcTeam)
        Me.utcEnquiryHistory.Controls.Add(Me.utpcGeneral)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabSharedControlsPage1)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(1, 22)
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(318, 447)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ultraSearchGrpBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        '
        'btnSearchClose
        '
        Me.btnSearchClose.Location = New System.Drawing.Point(288, 2)
        Me.btnSearchClose.Size = New System.Drawing.Size(24, 22)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Text = "X"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 31)
        Me.Label8.Size = New System.Drawing.Size(110, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Name"
        '
        'txtSName
        '
        Me.txtSName.Location = New System.Drawing.Point(124, 28)
        Me.txtSName.Size = New System.Drawing.Size(170, 20)
        Me.txtSName.Name = "txtSName"
        '
        'lblSearchText
        '
        Me.lblSearchText.Location = New System.Drawing.Point(9, 58)
        Me.lblSearchText.Size = New System.Drawing.Size(110, 15)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Text = "Search By Text"
        '
        'cboSearchText
        '
        Me.cboSearchText.Location = New System.Drawing.Point(124, 55)
        Me.cboSearchText.Size = New System.Drawing.Size(170, 23)
        Me.cboSearchText.Name = "cboSearchText"
        '
        'txtSearchValue
        '
        Me.txtSearchValue.Location = New System.Drawing.Point(9, 85)
        Me.txtSearchValue.Size = New System.Drawing.Size(170, 20)
        Me.txtSearchValue.Name = "txtSearchValue"
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.Location = New System.Drawing.Point(9, 115)
        Me.lblSearchCombo.Size = New System.Drawing.Size(110, 15)
        Me.lblSearchCombo.Name = "lblSearchCombo"
        Me.lblSearchCombo.Text = "Search By"
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.Location = New System.Drawing.Point(124, 112)
        Me.cboSearchCombo.Size = New System.Drawing.Size(170, 23)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        '
        'cboSearchValue
        '
        Me.cboSearchValue.Location = New System.Drawing.Point(9, 142)
        Me.cboSearchValue.Size = New System.Drawing.Size(170, 23)
        Me.cboSearchValue.Name = "cboSearchValue"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(9, 172)
        Me.btnSearch.Size = New System.Drawing.Size(90, 23)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Text = "Search"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(9, 202)
        Me.btnShowAll.Size = New System.Drawing.Size(90, 23)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Text = "Show All"
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label8)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        '
        'UltraExpandableGroupBoxPanel3
        '
        Me.UltraExpandableGroupBoxPanel3.Location = New System.Drawing.Point(1, 22)
        Me.UltraExpandableGroupBoxPanel3.Size = New System.Drawing.Size(418, 147)
        Me.UltraExpandableGroupBoxPanel3.Name = "UltraExpandableGroupBoxPanel3"
        Me.UltraExpandableGroupBoxPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uegbDateFilter.Controls.Add(Me.UltraExpandableGroupBoxPanel3)
        '
        'btnCloseFilter
        '
        Me.btnCloseFilter.Location = New System.Drawing.Point(390, 2)
        Me.btnCloseFilter.Size = New System.Drawing.Size(24, 22)
        Me.btnCloseFilter.Name = "btnCloseFilter"
        Me.btnCloseFilter.Text = "X"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(17, 18)
        Me.lblDate.Size = New System.Drawing.Size(65, 15)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Text = "Date"
        '
        'cboDateFilter
        '
        Me.cboDateFilter.Location = New System.Drawing.Point(88, 14)
        Me.cboDateFilter.Size = New System.Drawing.Size(220, 21)
        Me.cboDateFilter.Name = "cboDateFilter"
        Me.cboDateFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnDateFilterSearch
        '
        Me.btnDateFilterSearch.Location = New System.Drawing.Point(316, 13)
        Me.btnDateFilterSearch.Size = New System.Drawing.Size(40, 23)
        Me.btnDateFilterSearch.Name = "btnDateFilterSearch"
        Me.btnDateFilterSearch.Text = "..."
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(17, 47)
        Me.lblFromDate.Size = New System.Drawing.Size(65, 15)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Text = "From"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(88, 44)
        Me.dtpFromDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(218, 47)
        Me.lblToDate.Size = New System.Drawing.Size(22, 15)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(243, 44)
        Me.dtpToDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        '
        'lblDateFilterName
        '
        Me.lblDateFilterName.Location = New System.Drawing.Point(17, 77)
        Me.lblDateFilterName.Size = New System.Drawing.Size(65, 15)
        Me.lblDateFilterName.Name = "lblDateFilterName"
        Me.lblDateFilterName.Text = "Filter"
        '
        'txtDateFilterName
        '
        Me.txtDateFilterName.Location = New System.Drawing.Point(88, 74)
        Me.txtDateFilterName.Size = New System.Drawing.Size(275, 20)
        Me.txtDateFilterName.Name = "txtDateFilterName"
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(316, 104)
        Me.btnFilter.Size = New System.Drawing.Size(80, 23)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Text = "Filter"
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnFilter)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.txtDateFilterName)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblDateFilterName)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpToDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblToDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpFromDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblFromDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnDateFilterSearch)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.cboDateFilter)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnCloseFilter)
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.Location = New System.Drawing.Point(8, 11)
        Me.lblEnquiryNo.Size = New System.Drawing.Size(110, 15)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Text = "Lead No."
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.Location = New System.Drawing.Point(123, 8)
        Me.txtEnquiryNo.Size = New System.Drawing.Size(170, 20)
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        '
        'lblEnqDate
        '
        Me.lblEnqDate.Location = New System.Drawing.Point(8, 38)
        Me.lblEnqDate.Size = New System.Drawing.Size(110, 15)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Text = "Date"
        '
        'txtEnqDate
        '
        Me.txtEnqDate.Location = New System.Drawing.Point(123, 35)
        Me.txtEnqDate.Size = New System.Drawing.Size(170, 20)
        Me.txtEnqDate.Name = "txtEnqDate"
        '
        'lblEnqTime
        '
        Me.lblEnqTime.Location = New System.Drawing.Point(8, 65)
        Me.lblEnqTime.Size = New System.Drawing.Size(110, 15)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Text = "Time"
        '
        'txtEnqTime
        '
        Me.txtEnqTime.Location = New System.Drawing.Point(123, 62)
        Me.txtEnqTime.Size = New System.Drawing.Size(170, 20)
        Me.txtEnqTime.Name = "txtEnqTime"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 92)
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(123, 89)
        Me.txtName.Size = New System.Drawing.Size(170, 20)
        Me.txtName.Name = "txtName"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 119)
        Me.Label6.Size = New System.Drawing.Size(110, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Contact Person"
        '
        'txtMore_ContactPerson
        '
        Me.txtMore_ContactPerson.Location = New System.Drawing.Point(123, 116)
        Me.txtMore_ContactPerson.Size = New System.Drawing.Size(170, 20)
        Me.txtMore_ContactPerson.Name = "txtMore_ContactPerson"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 146)
        Me.Label3.Size = New System.Drawing.Size(110, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(123, 143)
        Me.txtAddress.Size = New System.Drawing.Size(170, 20)
        Me.txtAddress.Name = "txtAddress"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 173)
        Me.Label4.Size = New System.Drawing.Size(110, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Telephone"
        '
        'txtTelNo
        '
        Me.txtTelNo.Location = New System.Drawing.Point(123, 170)
        Me.txtTelNo.Size = New System.Drawing.Size(170, 20)
        Me.txtTelNo.Name = "txtTelNo"
        '
        'lblMobile
        '
        Me.lblMobile.Location = New System.Drawing.Point(8, 200)
        Me.lblMobile.Size = New System.Drawing.Size(110, 15)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Text = "Mobile"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Location = New System.Drawing.Point(123, 197)
        Me.txtMobileNo.Size = New System.Drawing.Size(170, 20)
        Me.txtMobileNo.Name = "txtMobileNo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 227)
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Email Id"
        '
        'txtEmailId
        '
        Me.txtEmailId.Location = New System.Drawing.Point(123, 224)
        Me.txtEmailId.Size = New System.Drawing.Size(170, 20)
        Me.txtEmailId.Name = "txtEmailId"
        '
        'lblWebsite
        '
        Me.lblWebsite.Location = New System.Drawing.Point(308, 11)
        Me.lblWebsite.Size = New System.Drawing.Size(110, 15)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Text = "Website"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(423, 8)
        Me.txtWebsite.Size = New System.Drawing.Size(170, 20)
        Me.txtWebsite.Name = "txtWebsite"
        '
        'lblEnqStage
        '
        Me.lblEnqStage.Location = New System.Drawing.Point(308, 38)
        Me.lblEnqStage.Size = New System.Drawing.Size(110, 15)
        Me.lblEnqStage.Name = "lblEnqStage"
        Me.lblEnqStage.Text = "Stage"
        '
        'txtEnqStage
        '
        Me.txtEnqStage.Location = New System.Drawing.Point(423, 35)
        Me.txtEnqStage.Size = New System.Drawing.Size(170, 20)
        Me.txtEnqStage.Name = "txtEnqStage"
        '
        'lblEnqRegion
        '
        Me.lblEnqRegion.Location = New System.Drawing.Point(308, 65)
        Me.lblEnqRegion.Size = New System.Drawing.Size(110, 15)
        Me.lblEnqRegion.Name = "lblEnqRegion"
        Me.lblEnqRegion.Text = "Region"
        '
        'txtEnqRegion
        '
        Me.txtEnqRegion.Location = New System.Drawing.Point(423, 62)
        Me.txtEnqRegion.Size = New System.Drawing.Size(170, 20)
        Me.txtEnqRegion.Name = "txtEnqRegion"
        '
        'lblEnqType
        '
        Me.lblEnqType.Location = New System.Drawing.Point(308, 92)
        Me.lblEnqType.Size = New System.Drawing.Size(110, 15)
        Me.lblEnqType.Name = "lblEnqType"
        Me.lblEnqType.Text = "Lead Type"
        '
        'txtEnqType
        '
        Me.txtEnqType.Location = New System.Drawing.Point(423, 89)
        Me.txtEnqType.Size = New System.Drawing.Size(170, 20)
        Me.txtEnqType.Name = "txtEnqType"
        '
        'lblTentClosureDate
        '
        Me.lblTentClosureDate.Location = New System.Drawing.Point(308, 119)
        Me.lblTentClosureDate.Size = New System.Drawing.Size(110, 15)
        Me.lblTentClosureDate.Name = "lblTentClosureDate"
        Me.lblTentClosureDate.Text = "Tent. Closure"
        '
        'txtTentClosureDate
        '
        Me.txtTentClosureDate.Location = New System.Drawing.Point(423, 116)
        Me.txtTentClosureDate.Size = New System.Drawing.Size(170, 20)
        Me.txtTentClosureDate.Name = "txtTentClosureDate"
        '
        'lblClosureDate
        '
        Me.lblClosureDate.Location = New System.Drawing.Point(308, 146)
        Me.lblClosureDate.Size = New System.Drawing.Size(110, 15)
        Me.lblClosureDate.Name = "lblClosureDate"
        Me.lblClosureDate.Text = "Closure Date"
        '
        'dtpClosureDate1
        '
        Me.dtpClosureDate1.Location = New System.Drawing.Point(423, 143)
        Me.dtpClosureDate1.Size = New System.Drawing.Size(170, 23)
        Me.dtpClosureDate1.Name = "dtpClosureDate1"
        Me.dtpClosureDate1.ShowCheckBox = True
        Me.dtpClosureDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpClosureDate1.CustomFormat = "dd-MMM-yyyy"
        '
        'lblCustType
        '
        Me.lblCustType.Location = New System.Drawing.Point(308, 176)
        Me.lblCustType.Size = New System.Drawing.Size(110, 15)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Text = "Customer Type"
        '
        'txtCustomerType
        '
        Me.txtCustomerType.Location = New System.Drawing.Point(423, 173)
        Me.txtCustomerType.Size = New System.Drawing.Size(170, 20)
        Me.txtCustomerType.Name = "txtCustomerType"
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(308, 203)
        Me.lblPriority.Size = New System.Drawing.Size(110, 15)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Text = "Priority"
        '
        'txtPriority
        '
        Me.txtPriority.Location = New System.Drawing.Point(423, 200)
        Me.txtPriority.Size = New System.Drawing.Size(170, 20)
        Me.txtPriority.Name = "txtPriority"
        '
        'lblSource
        '
        Me.lblSource.Location = New System.Drawing.Point(308, 230)
        Me.lblSource.Size = New System.Drawing.Size(110, 15)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Text = "Source"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(423, 227)
        Me.txtSource.Size = New System.Drawing.Size(170, 20)
        Me.txtSource.Name = "txtSource"
        '
        'lblReferredby
        '
        Me.lblReferredby.Location = New System.Drawing.Point(608, 11)
        Me.lblReferredby.Size = New System.Drawing.Size(110, 15)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Text = "Referred By"
        '
        'txtReferredBy
        '
        Me.txtReferredBy.Location = New System.Drawing.Point(723, 8)
        Me.txtReferredBy.Size = New System.Drawing.Size(170, 20)
        Me.txtReferredBy.Name = "txtReferredBy"
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.Location = New System.Drawing.Point(608, 38)
        Me.lblAttendedBy.Size = New System.Drawing.Size(110, 15)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Text = "Attended By"
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.Location = New System.Drawing.Point(723, 35)
        Me.txtAttendedBy.Size = New System.Drawing.Size(170, 20)
        Me.txtAttendedBy.Name = "txtAttendedBy"
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.Location = New System.Drawing.Point(608, 65)
        Me.lblAssignedTo.Size = New System.Drawing.Size(110, 15)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Text = "Assigned To"
        '
        'txtAssignedTo
        '
        Me.txtAssignedTo.Location = New System.Drawing.Point(723, 62)
        Me.txtAssignedTo.Size = New System.Drawing.Size(170, 20)
        Me.txtAssignedTo.Name = "txtAssignedTo"
        '
        'lblTeam
        '
        Me.lblTeam.Location = New System.Drawing.Point(608, 92)
        Me.lblTeam.Size = New System.Drawing.Size(110, 15)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Text = "Team"
        '
        'txtTeam
        '
        Me.txtTeam.Location = New System.Drawing.Point(723, 89)
        Me.txtTeam.Size = New System.Drawing.Size(170, 20)
        Me.txtTeam.Name = "txtTeam"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(608, 119)
        Me.Label29.Size = New System.Drawing.Size(110, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(723, 116)
        Me.txtAmount.Size = New System.Drawing.Size(170, 20)
        Me.txtAmount.Name = "txtAmount"
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(608, 146)
        Me.lblRemarks.Size = New System.Drawing.Size(110, 15)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(723, 143)
        Me.txtRemarks.Size = New System.Drawing.Size(170, 20)
        Me.txtRemarks.Name = "txtRemarks"
        '
        'lblNextFollowupDetails
        '
        Me.lblNextFollowupDetails.Location = New System.Drawing.Point(608, 173)
        Me.lblNextFollowupDetails.Size = New System.Drawing.Size(110, 15)
        Me.lblNextFollowupDetails.Name = "lblNextFollowupDetails"
        Me.lblNextFollowupDetails.Text = "Next Follow Up"
        '
        'chkShowNextDetail
        '
        Me.chkShowNextDetail.Location = New System.Drawing.Point(723, 170)
        Me.chkShowNextDetail.Size = New System.Drawing.Size(90, 23)
        Me.chkShowNextDetail.Name = "chkShowNextDetail"
        Me.chkShowNextDetail.Text = "Show Next Detail"
        '
        'lblNextDate
        '
        Me.lblNextDate.Location = New System.Drawing.Point(608, 203)
        Me.lblNextDate.Size = New System.Drawing.Size(110, 15)
        Me.lblNextDate.Name = "lblNextDate"
        Me.lblNextDate.Text = "Date / Time"
        '
        'txtNextFollowupDate
        '
        Me.txtNextFollowupDate.Location = New System.Drawing.Point(723, 200)
        Me.txtNextFollowupDate.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupDate.Name = "txtNextFollowupDate"
        '
        'txtNextFollowupTime
        '
        Me.txtNextFollowupTime.Location = New System.Drawing.Point(608, 227)
        Me.txtNextFollowupTime.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupTime.Name = "txtNextFollowupTime"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(908, 11)
        Me.Label7.Size = New System.Drawing.Size(110, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Remarks"
        '
        'txtNextFollowupRemarks
        '
        Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(1023, 8)
        Me.txtNextFollowupRemarks.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupRemarks.Name = "txtNextFollowupRemarks"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(908, 38)
        Me.Label26.Size = New System.Drawing.Size(110, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Date"
        Me.Label26.Visible = False
        '
        'txtNextFollowupDate_Old
        '
        Me.txtNextFollowupDate_Old.Location = New System.Drawing.Point(1023, 35)
        Me.txtNextFollowupDate_Old.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupDate_Old.Name = "txtNextFollowupDate_Old"
        Me.txtNextFollowupDate_Old.Visible = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(908, 65)
        Me.Label27.Size = New System.Drawing.Size(110, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Time"
        Me.Label27.Visible = False
        '
        'txtNextFollowupTime_Old
        '
        Me.txtNextFollowupTime_Old.Location = New System.Drawing.Point(1023, 62)
        Me.txtNextFollowupTime_Old.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupTime_Old.Name = "txtNextFollowupTime_Old"
        Me.txtNextFollowupTime_Old.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(908, 92)
        Me.Label28.Size = New System.Drawing.Size(110, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Remarks"
        Me.Label28.Visible = False
        '
        'txtNextFollowupRemarks_OLD
        '
        Me.txtNextFollowupRemarks_OLD.Location = New System.Drawing.Point(1023, 89)
        Me.txtNextFollowupRemarks_OLD.Size = New System.Drawing.Size(170, 20)
        Me.txtNextFollowupRemarks_OLD.Name = "txtNextFollowupRemarks_OLD"
        Me.txtNextFollowupRemarks_OLD.Visible = False
        '
        'picCustomer
        '
        Me.picCustomer.Location = New System.Drawing.Point(1150, 8)
        Me.picCustomer.Size = New System.Drawing.Size(80, 80)
        Me.picCustomer.Name = "picCustomer"
        Me.utpcGeneral.Controls.Add(Me.picCustomer)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupRemarks_OLD)
        Me.utpcGeneral.Controls.Add(Me.Label28)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupTime_Old)
        Me.utpcGeneral.Controls.Add(Me.Label27)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupDate_Old)
        Me.utpcGeneral.Controls.Add(Me.Label26)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupRemarks)
        Me.utpcGeneral.Controls.Add(Me.Label7)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupTime)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupDate)
        Me.utpcGeneral.Controls.Add(Me.lblNextDate)
        Me.utpcGeneral.Controls.Add(Me.chkShowNextDetail)
        Me.utpcGeneral.Controls.Add(Me.lblNextFollowupDetails)
        Me.utpcGeneral.Controls.Add(Me.txtRemarks)
        Me.utpcGeneral.Controls.Add(Me.lblRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtAmount)
        Me.utpcGeneral.Controls.Add(Me.Label29)
        Me.utpcGeneral.Controls.Add(Me.txtTeam)
        Me.utpcGeneral.Controls.Add(Me.lblTeam)
        Me.utpcGeneral.Controls.Add(Me.txtAssignedTo)
        Me.utpcGeneral.Controls.Add(Me.lblAssignedTo)
        Me.utpcGeneral.Controls.Add(Me.txtAttendedBy)
        Me.utpcGeneral.Controls.Add(Me.lblAttendedBy)
        Me.utpcGeneral.Controls.Add(Me.txtReferredBy)
        Me.utpcGeneral.Controls.Add(Me.lblReferredby)
        Me.utpcGeneral.Controls.Add(Me.txtSource)
        Me.utpcGeneral.Controls.Add(Me.lblSource)
        Me.utpcGeneral.Controls.Add(Me.txtPriority)
        Me.utpcGeneral.Controls.Add(Me.lblPriority)
        Me.utpcGeneral.Controls.Add(Me.txtCustomerType)
        Me.utpcGeneral.Controls.Add(Me.lblCustType)
        Me.utpcGeneral.Controls.Add(Me.dtpClosureDate1)
        Me.utpcGeneral.Controls.Add(Me.lblClosureDate)
        Me.utpcGeneral.Controls.Add(Me.txtTentClosureDate)
        Me.utpcGeneral.Controls.Add(Me.lblTentClosureDate)
        Me.utpcGeneral.Controls.Add(Me.txtEnqType)
        Me.utpcGeneral.Controls.Add(Me.lblEnqType)
        Me.utpcGeneral.Controls.Add(Me.txtEnqRegion)
        Me.utpcGeneral.Controls.Add(Me.lblEnqRegion)
        Me.utpcGeneral.Controls.Add(Me.txtEnqStage)
        Me.utpcGeneral.Controls.Add(Me.lblEnqStage)
        Me.utpcGeneral.Controls.Add(Me.txtWebsite)
        Me.utpcGeneral.Controls.Add(Me.lblWebsite)
        Me.utpcGeneral.Controls.Add(Me.txtEmailId)
        Me.utpcGeneral.Controls.Add(Me.Label5)
        Me.utpcGeneral.Controls.Add(Me.txtMobileNo)
        Me.utpcGeneral.Controls.Add(Me.lblMobile)
        Me.utpcGeneral.Controls.Add(Me.txtTelNo)
        Me.utpcGeneral.Controls.Add(Me.Label4)
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        Me.utpcGeneral.Controls.Add(Me.Label3)
        Me.utpcGeneral.Controls.Add(Me.txtMore_ContactPerson)
        Me.utpcGeneral.Controls.Add(Me.Label6)
        Me.utpcGeneral.Controls.Add(Me.txtName)
        Me.utpcGeneral.Controls.Add(Me.Label2)
        Me.utpcGeneral.Controls.Add(Me.txtEnqTime)
        Me.utpcGeneral.Controls.Add(Me.lblEnqTime)
        Me.utpcGeneral.Controls.Add(Me.txtEnqDate)
        Me.utpcGeneral.Controls.Add(Me.lblEnqDate)
        Me.utpcGeneral.Controls.Add(Me.txtEnquiryNo)
        Me.utpcGeneral.Controls.Add(Me.lblEnquiryNo)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 6)
        Me.Label30.Size = New System.Drawing.Size(200, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Products"
        '
        'grdProductDetails
        '
        Me.grdProductDetails.Location = New System.Drawing.Point(8, 24)
        Me.grdProductDetails.Size = New System.Drawing.Size(1220, 350)
        Me.grdProductDetails.Name = "grdProductDetails"
        Me.grdProductDetails.AllowUserToAddRows = False
        Me.grdProductDetails.AllowUserToDeleteRows = False
        Me.grdProductDetails.ReadOnly = True
        Me.grdProductDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetails.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.utpcTeam.Controls.Add(Me.grdProductDetails)
        Me.utpcTeam.Controls.Add(Me.Label30)
        '
        'lblFollowupDetails
        '
        Me.lblFollowupDetails.Location = New System.Drawing.Point(8, 6)
        Me.lblFollowupDetails.Size = New System.Drawing.Size(200, 15)
        Me.lblFollowupDetails.Name = "lblFollowupDetails"
        Me.lblFollowupDetails.Text = "Follow Up"
        '
        'grdFollowUp
        '
        Me.grdFollowUp.Location = New System.Drawing.Point(8, 24)
        Me.grdFollowUp.Size = New System.Drawing.Size(1220, 350)
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.AllowUserToAddRows = False
        Me.grdFollowUp.AllowUserToDeleteRows = False
        Me.grdFollowUp.ReadOnly = True
        Me.grdFollowUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowUp.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl1.Controls.Add(Me.grdFollowUp)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFollowupDetails)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 6)
        Me.Label39.Size = New System.Drawing.Size(200, 15)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Attachment"
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(1060, 2)
        Me.btnViewFile.Size = New System.Drawing.Size(90, 23)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Text = "View File"
        '
        'btnmnuAttachViewfile
        '
        Me.btnmnuAttachViewfile.Location = New System.Drawing.Point(1155, 2)
        Me.btnmnuAttachViewfile.Size = New System.Drawing.Size(40, 23)
        Me.btnmnuAttachViewfile.Name = "btnmnuAttachViewfile"
        Me.btnmnuAttachViewfile.Text = "..."
        '
        'grdAttachment
        '
        Me.grdAttachment.Location = New System.Drawing.Point(8, 28)
        Me.grdAttachment.Size = New System.Drawing.Size(1220, 346)
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl2.Controls.Add(Me.grdAttachment)
        Me.UltraTabPageControl2.Controls.Add(Me.btnmnuAttachViewfile)
        Me.UltraTabPageControl2.Controls.Add(Me.btnViewFile)
        Me.UltraTabPageControl2.Controls.Add(Me.Label39)
        '
        'lblFTP
        '
        Me.lblFTP.Location = New System.Drawing.Point(8, 6)
        Me.lblFTP.Size = New System.Drawing.Size(200, 15)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Text = "Attachment(S)"
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(1060, 2)
        Me.btnViewFTP.Size = New System.Drawing.Size(90, 23)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Text = "View File"
        '
        'btnmnuCmsFtp
        '
        Me.btnmnuCmsFtp.Location = New System.Drawing.Point(1155, 2)
        Me.btnmnuCmsFtp.Size = New System.Drawing.Size(40, 23)
        Me.btnmnuCmsFtp.Name = "btnmnuCmsFtp"
        Me.btnmnuCmsFtp.Text = "..."
        '
        'grdFTP
        '
        Me.grdFTP.Location = New System.Drawing.Point(8, 28)
        Me.grdFTP.Size = New System.Drawing.Size(1220, 346)
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.btnmnuCmsFtp)
        Me.UltraTabPageControl3.Controls.Add(Me.btnViewFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTP)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 6)
        Me.Label40.Size = New System.Drawing.Size(200, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Link"
        '
        'bntViewLinkfile
        '
        Me.bntViewLinkfile.Location = New System.Drawing.Point(1060, 2)
        Me.bntViewLinkfile.Size = New System.Drawing.Size(90, 23)
        Me.bntViewLinkfile.Name = "bntViewLinkfile"
        Me.bntViewLinkfile.Text = "View File"
        '
        'grdFollowupLink
        '
        Me.grdFollowupLink.Location = New System.Drawing.Point(8, 28)
        Me.grdFollowupLink.Size = New System.Drawing.Size(1220, 346)
        Me.grdFollowupLink.Name = "grdFollowupLink"
        Me.grdFollowupLink.AllowUserToAddRows = False
        Me.grdFollowupLink.AllowUserToDeleteRows = False
        Me.grdFollowupLink.ReadOnly = True
        Me.grdFollowupLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowupLink.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl4.Controls.Add(Me.grdFollowupLink)
        Me.UltraTabPageControl4.Controls.Add(Me.bntViewLinkfile)
        Me.UltraTabPageControl4.Controls.Add(Me.Label40)
        '
        'lblQuotation
        '
        Me.lblQuotation.Location = New System.Drawing.Point(8, 6)
        Me.lblQuotation.Size = New System.Drawing.Size(200, 15)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Text = "Quotation"
        '
        'btnViewQuotation
        '
        Me.btnViewQuotation.Location = New System.Drawing.Point(1060, 2)
        Me.btnViewQuotation.Size = New System.Drawing.Size(90, 23)
        Me.btnViewQuotation.Name = "btnViewQuotation"
        Me.btnViewQuotation.Text = "View"
        '
        'btnmnuQuoView
        '
        Me.btnmnuQuoView.Location = New System.Drawing.Point(1155, 2)
        Me.btnmnuQuoView.Size = New System.Drawing.Size(40, 23)
        Me.btnmnuQuoView.Name = "btnmnuQuoView"
        Me.btnmnuQuoView.Text = "..."
        '
        'grdQuotation
        '
        Me.grdQuotation.Location = New System.Drawing.Point(8, 28)
        Me.grdQuotation.Size = New System.Drawing.Size(1220, 346)
        Me.grdQuotation.Name = "grdQuotation"
        Me.grdQuotation.AllowUserToAddRows = False
        Me.grdQuotation.AllowUserToDeleteRows = False
        Me.grdQuotation.ReadOnly = True
        Me.grdQuotation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotation.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl5.Controls.Add(Me.grdQuotation)
        Me.UltraTabPageControl5.Controls.Add(Me.btnmnuQuoView)
        Me.UltraTabPageControl5.Controls.Add(Me.btnViewQuotation)
        Me.UltraTabPageControl5.Controls.Add(Me.lblQuotation)
        '
        'lblReAssignDetails
        '
        Me.lblReAssignDetails.Location = New System.Drawing.Point(8, 6)
        Me.lblReAssignDetails.Size = New System.Drawing.Size(200, 15)
        Me.lblReAssignDetails.Name = "lblReAssignDetails"
        Me.lblReAssignDetails.Text = "Re-Assign"
        '
        'grdReAssign
        '
        Me.grdReAssign.Location = New System.Drawing.Point(8, 24)
        Me.grdReAssign.Size = New System.Drawing.Size(1220, 350)
        Me.grdReAssign.Name = "grdReAssign"
        Me.grdReAssign.AllowUserToAddRows = False
        Me.grdReAssign.AllowUserToDeleteRows = False
        Me.grdReAssign.ReadOnly = True
        Me.grdReAssign.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReAssign.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl6.Controls.Add(Me.grdReAssign)
        Me.UltraTabPageControl6.Controls.Add(Me.lblReAssignDetails)
        '
        'lblDateStatus
        '
        Me.lblDateStatus.Location = New System.Drawing.Point(8, 11)
        Me.lblDateStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblDateStatus.Name = "lblDateStatus"
        Me.lblDateStatus.Text = "Date"
        '
        'txtStatusDate
        '
        Me.txtStatusDate.Location = New System.Drawing.Point(123, 8)
        Me.txtStatusDate.Size = New System.Drawing.Size(170, 20)
        Me.txtStatusDate.Name = "txtStatusDate"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 38)
        Me.lblStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Text = "Status"
        '
        'txtOstatus
        '
        Me.txtOstatus.Location = New System.Drawing.Point(123, 35)
        Me.txtOstatus.Size = New System.Drawing.Size(170, 20)
        Me.txtOstatus.Name = "txtOstatus"
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(8, 65)
        Me.lblReason.Size = New System.Drawing.Size(110, 15)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Text = "Reason"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(123, 62)
        Me.txtReason.Size = New System.Drawing.Size(170, 20)
        Me.txtReason.Name = "txtReason"
        '
        'lblstatusRemarks
        '
        Me.lblstatusRemarks.Location = New System.Drawing.Point(8, 92)
        Me.lblstatusRemarks.Size = New System.Drawing.Size(110, 15)
        Me.lblstatusRemarks.Name = "lblstatusRemarks"
        Me.lblstatusRemarks.Text = "Remarks"
        '
        'txtStatusRemarks
        '
        Me.txtStatusRemarks.Location = New System.Drawing.Point(123, 89)
        Me.txtStatusRemarks.Size = New System.Drawing.Size(170, 20)
        Me.txtStatusRemarks.Name = "txtStatusRemarks"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 119)
        Me.Label42.Size = New System.Drawing.Size(110, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Incentive"
        '
        'txtIncentive
        '
        Me.txtIncentive.Location = New System.Drawing.Point(123, 116)
        Me.txtIncentive.Size = New System.Drawing.Size(170, 20)
        Me.txtIncentive.Name = "txtIncentive"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(8, 146)
        Me.Label41.Size = New System.Drawing.Size(110, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.Location = New System.Drawing.Point(123, 143)
        Me.txtTotalAmt.Size = New System.Drawing.Size(170, 20)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        '
        'lblClosureStatus
        '
        Me.lblClosureStatus.Location = New System.Drawing.Point(8, 170)
        Me.lblClosureStatus.Size = New System.Drawing.Size(250, 15)
        Me.lblClosureStatus.Name = "lblClosureStatus"
        Me.lblClosureStatus.Text = ""
        '
        'pbClosure
        '
        Me.pbClosure.Location = New System.Drawing.Point(260, 160)
        Me.pbClosure.Size = New System.Drawing.Size(32, 32)
        Me.pbClosure.Name = "pbClosure"
        '
        'grpPayment
        '
        Me.grpPayment.Location = New System.Drawing.Point(320, 4)
        Me.grpPayment.Size = New System.Drawing.Size(300, 200)
        Me.grpPayment.Name = "grpPayment"
        Me.grpPayment.Text = "Payment"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(630, 6)
        Me.Label38.Size = New System.Drawing.Size(200, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Products"
        '
        'grdOrderProduct
        '
        Me.grdOrderProduct.Location = New System.Drawing.Point(630, 24)
        Me.grdOrderProduct.Size = New System.Drawing.Size(600, 350)
        Me.grdOrderProduct.Name = "grdOrderProduct"
        Me.grdOrderProduct.AllowUserToAddRows = False
        Me.grdOrderProduct.AllowUserToDeleteRows = False
        Me.grdOrderProduct.ReadOnly = True
        Me.grdOrderProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrderProduct.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl7.Controls.Add(Me.grdOrderProduct)
        Me.UltraTabPageControl7.Controls.Add(Me.Label38)
        Me.UltraTabPageControl7.Controls.Add(Me.grpPayment)
        Me.UltraTabPageControl7.Controls.Add(Me.pbClosure)
        Me.UltraTabPageControl7.Controls.Add(Me.lblClosureStatus)
        Me.UltraTabPageControl7.Controls.Add(Me.txtTotalAmt)
        Me.UltraTabPageControl7.Controls.Add(Me.Label41)
        Me.UltraTabPageControl7.Controls.Add(Me.txtIncentive)
        Me.UltraTabPageControl7.Controls.Add(Me.Label42)
        Me.UltraTabPageControl7.Controls.Add(Me.txtStatusRemarks)
        Me.UltraTabPageControl7.Controls.Add(Me.lblstatusRemarks)
        Me.UltraTabPageControl7.Controls.Add(Me.txtReason)
        Me.UltraTabPageControl7.Controls.Add(Me.lblReason)
        Me.UltraTabPageControl7.Controls.Add(Me.txtOstatus)
        Me.UltraTabPageControl7.Controls.Add(Me.lblStatus)
        Me.UltraTabPageControl7.Controls.Add(Me.txtStatusDate)
        Me.UltraTabPageControl7.Controls.Add(Me.lblDateStatus)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 23)
        Me.Label32.Size = New System.Drawing.Size(110, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Payment Type"
        '
        'txtPaymentType
        '
        Me.txtPaymentType.Location = New System.Drawing.Point(123, 20)
        Me.txtPaymentType.Size = New System.Drawing.Size(170, 20)
        Me.txtPaymentType.Name = "txtPaymentType"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 50)
        Me.Label33.Size = New System.Drawing.Size(110, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Date"
        '
        'txtPaymentdate
        '
        Me.txtPaymentdate.Location = New System.Drawing.Point(123, 47)
        Me.txtPaymentdate.Size = New System.Drawing.Size(170, 20)
        Me.txtPaymentdate.Name = "txtPaymentdate"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 77)
        Me.Label34.Size = New System.Drawing.Size(110, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Amount Paid"
        '
        'txtAmountPaid
        '
        Me.txtAmountPaid.Location = New System.Drawing.Point(123, 74)
        Me.txtAmountPaid.Size = New System.Drawing.Size(170, 20)
        Me.txtAmountPaid.Name = "txtAmountPaid"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 104)
        Me.Label35.Size = New System.Drawing.Size(110, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Bank Name"
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(123, 101)
        Me.txtBankName.Size = New System.Drawing.Size(170, 20)
        Me.txtBankName.Name = "txtBankName"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 131)
        Me.Label36.Size = New System.Drawing.Size(110, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Cheque No."
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Location = New System.Drawing.Point(123, 128)
        Me.txtChequeNo.Size = New System.Drawing.Size(170, 20)
        Me.txtChequeNo.Name = "txtChequeNo"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 158)
        Me.Label37.Size = New System.Drawing.Size(110, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Remarks"
        '
        'txtPaymentRemarks
        '
        Me.txtPaymentRemarks.Location = New System.Drawing.Point(123, 155)
        Me.txtPaymentRemarks.Size = New System.Drawing.Size(170, 20)
        Me.txtPaymentRemarks.Name = "txtPaymentRemarks"
        Me.grpPayment.Controls.Add(Me.txtPaymentRemarks)
        Me.grpPayment.Controls.Add(Me.Label37)
        Me.grpPayment.Controls.Add(Me.txtChequeNo)
        Me.grpPayment.Controls.Add(Me.Label36)
        Me.grpPayment.Controls.Add(Me.txtBankName)
        Me.grpPayment.Controls.Add(Me.Label35)
        Me.grpPayment.Controls.Add(Me.txtAmountPaid)
        Me.grpPayment.Controls.Add(Me.Label34)
        Me.grpPayment.Controls.Add(Me.txtPaymentdate)
        Me.grpPayment.Controls.Add(Me.Label33)
        Me.grpPayment.Controls.Add(Me.txtPaymentType)
        Me.grpPayment.Controls.Add(Me.Label32)
        '
        'lblLeadContacts
        '
        Me.lblLeadContacts.Location = New System.Drawing.Point(8, 6)
        Me.lblLeadContacts.Size = New System.Drawing.Size(200, 15)
        Me.lblLeadContacts.Name = "lblLeadContacts"
        Me.lblLeadContacts.Text = "Contacts"
        '
        'grdLeadContacts
        '
        Me.grdLeadContacts.Location = New System.Drawing.Point(8, 24)
        Me.grdLeadContacts.Size = New System.Drawing.Size(1220, 350)
        Me.grdLeadContacts.Name = "grdLeadContacts"
        Me.grdLeadContacts.AllowUserToAddRows = False
        Me.grdLeadContacts.AllowUserToDeleteRows = False
        Me.grdLeadContacts.ReadOnly = True
        Me.grdLeadContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeadContacts.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Bottom
        Me.UltraTabPageControl8.Controls.Add(Me.grdLeadContacts)
        Me.UltraTabPageControl8.Controls.Add(Me.lblLeadContacts)
        '
        'tabs of utcEnquiryHistory
        '
        Dim lo_Tab0 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab0.Key = "EQMoreDetails"
        lo_Tab0.Text = "Details"
        lo_Tab0.TabPage = Me.utpcGeneral
        Dim lo_Tab1 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab1.Key = "EQLeadContacts"
        lo_Tab1.Text = "Contacts"
        lo_Tab1.TabPage = Me.UltraTabPageControl8
        Dim lo_Tab2 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab2.Key = "EQProducts"
        lo_Tab2.Text = "Products"
        lo_Tab2.TabPage = Me.utpcTeam
        Dim lo_Tab3 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab3.Key = "EQFollowupDetails"
        lo_Tab3.Text = "Follow Up"
        lo_Tab3.TabPage = Me.UltraTabPageControl1
        Dim lo_Tab4 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab4.Key = "EQAttachment"
        lo_Tab4.Text = "Attachment"
        lo_Tab4.TabPage = Me.UltraTabPageControl2
        Dim lo_Tab5 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab5.Key = "EQAttachments"
        lo_Tab5.Text = "Attachment(S)"
        lo_Tab5.TabPage = Me.UltraTabPageControl3
        Dim lo_Tab6 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab6.Key = "EQLink"
        lo_Tab6.Text = "Link"
        lo_Tab6.TabPage = Me.UltraTabPageControl4
        Dim lo_Tab7 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab7.Key = "EQQuotation"
        lo_Tab7.Text = "Quotation"
        lo_Tab7.TabPage = Me.UltraTabPageControl5
        Dim lo_Tab8 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab8.Key = "EQRe-Assign"
        lo_Tab8.Text = "Re-Assign"
        lo_Tab8.TabPage = Me.UltraTabPageControl6
        Dim lo_Tab9 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        lo_Tab9.Key = "EQStatus"
        lo_Tab9.Text = "Closure"
        lo_Tab9.TabPage = Me.UltraTabPageControl7
        Me.utcEnquiryHistory.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {lo_Tab0, lo_Tab1, lo_Tab2, lo_Tab3, lo_Tab4, lo_Tab5, lo_Tab6, lo_Tab7, lo_Tab8, lo_Tab9})
        Me.utcEnquiryHistory.SharedControlsPage = Me.UltraTabSharedControlsPage1
        '
        'frmEnquiryHistory
        '
        Me.ClientSize = New System.Drawing.Size(1250, 760)
        Me.KeyPreview = True
        Me.Name = "frmEnquiryHistory"
        Me.Text = "Lead History"
        CType(Me.ultraSearchGrpBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcEnquiryHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
