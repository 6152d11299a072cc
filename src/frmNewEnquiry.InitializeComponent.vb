' The form's layout, written for this program: frmNewEnquiry's pieces declare its controls and its constructor calls
' InitializeComponent, which no piece held. Controls are parented as the code uses them (tab keys, search and date
' filter boxes, menus); the Handles clauses in the pieces wire the events.
Partial Class frmNewEnquiry

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tsmiCustom = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tsmProductMore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProdcutBulkAddExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSysProductUpload = New System.Windows.Forms.ComboBox()
        Me.cboSysBrandUpload = New System.Windows.Forms.ComboBox()
        Me.tsmProdcutBulkAddExcelPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProdcutBulkAddExcelCopyHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProdcutDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiViewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdLeadContact = New System.Windows.Forms.DataGridView()
        Me.lblLeadContact = New System.Windows.Forms.Label()
        Me.btnmnuContact = New System.Windows.Forms.Button()
        Me.cmsContact = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteCon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiSMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMail = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRefreshLead = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.btnRefreshEnqStage = New System.Windows.Forms.Button()
        Me.btnAddEnqStage = New System.Windows.Forms.Button()
        Me.cboEnqStage = New System.Windows.Forms.ComboBox()
        Me.lblLeadStage = New System.Windows.Forms.Label()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.picCustomer = New System.Windows.Forms.PictureBox()
        Me.btnRefreshEnqType = New System.Windows.Forms.Button()
        Me.btnAddEnqType = New System.Windows.Forms.Button()
        Me.cboEnqType = New System.Windows.Forms.ComboBox()
        Me.lblEnqType = New System.Windows.Forms.Label()
        Me.lblClosureDate = New System.Windows.Forms.Label()
        Me.dtpClosureDate = New System.Windows.Forms.DateTimePicker()
        Me.tsmiSmsExec = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSmsMe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMailExec = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMailMe = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLeadGridLabel = New System.Windows.Forms.Label()
        Me.btnRefreshTeam = New System.Windows.Forms.Button()
        Me.btnAddTeam = New System.Windows.Forms.Button()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.tsmiSMSCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMailCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotifyEmployee = New System.Windows.Forms.Label()
        Me.chkEmpMail = New System.Windows.Forms.CheckBox()
        Me.chkEmpSMS = New System.Windows.Forms.CheckBox()
        Me.lblNotifyCustomer = New System.Windows.Forms.Label()
        Me.chkCusMail = New System.Windows.Forms.CheckBox()
        Me.chkCusSMS = New System.Windows.Forms.CheckBox()
        Me.pbClosure = New System.Windows.Forms.PictureBox()
        Me.lblClosureStatus = New System.Windows.Forms.Label()
        Me.tsmiWhatsUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWhatsUpExecutive = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWhatsUpCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotesCount = New System.Windows.Forms.Label()
        Me.tsddbPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWonPlainPaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWonLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistoryPlainPaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHistoryLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFilter = New System.Windows.Forms.ToolStripDropDownButton()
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
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.grdNewEnquiry = New System.Windows.Forms.DataGridView()
        Me.ErrNewEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpSLead = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.lblSearchName = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSerach = New System.Windows.Forms.Button()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.ContextMenuProduct = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblEnqTotal = New System.Windows.Forms.Label()
        Me.tooltipNewEnq = New System.Windows.Forms.ToolTip(Me.components)
        Me.contxtMenuCPCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripCPuppercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpLowercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpPropercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.contextmenuNameCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripUpperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripLowerCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripProperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.utcNewEnquiry = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboEmpAssignedTo = New System.Windows.Forms.ComboBox()
        Me.lblAssignedTo = New System.Windows.Forms.Label()
        Me.btnWww = New System.Windows.Forms.Button()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.lblEnqDate = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.lblEnqTime = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnRefreshRegion = New System.Windows.Forms.Button()
        Me.bntRefreshPriority = New System.Windows.Forms.Button()
        Me.btnAddRegion = New System.Windows.Forms.Button()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.btnCustomerRefresh = New System.Windows.Forms.Button()
        Me.btnAddPriority = New System.Windows.Forms.Button()
        Me.btnAddCustomerType = New System.Windows.Forms.Button()
        Me.dtpEnqDate = New System.Windows.Forms.DateTimePicker()
        Me.btnRefreshSource = New System.Windows.Forms.Button()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
        Me.btnAddSource = New System.Windows.Forms.Button()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.btnCustOpen = New System.Windows.Forms.Button()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.cboCustType = New System.Windows.Forms.ComboBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.dtpEnqTime = New System.Windows.Forms.DateTimePicker()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.cboPriority = New System.Windows.Forms.ComboBox()
        Me.lblCustType = New System.Windows.Forms.Label()
        Me.lblReferredby = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblEmailId = New System.Windows.Forms.Label()
        Me.txtAttendedBy = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.txtReferredBy = New System.Windows.Forms.TextBox()
        Me.lblAttendedBy = New System.Windows.Forms.Label()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuPro = New System.Windows.Forms.Button()
        Me.grdProductDetail = New System.Windows.Forms.DataGridView()
        Me.lblProductDetails = New System.Windows.Forms.Label()
        Me.btnProdAdd = New System.Windows.Forms.Button()
        Me.btnProdDelete = New System.Windows.Forms.Button()
        Me.btnProdEdit = New System.Windows.Forms.Button()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteFile = New System.Windows.Forms.Button()
        Me.grdAttachment = New System.Windows.Forms.DataGridView()
        Me.btnAddFile = New System.Windows.Forms.Button()
        Me.lblAttDetails = New System.Windows.Forms.Label()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteLink = New System.Windows.Forms.Button()
        Me.lblLinkDetails = New System.Windows.Forms.Label()
        Me.btnAddLink = New System.Windows.Forms.Button()
        Me.grdLink = New System.Windows.Forms.DataGridView()
        Me.btnViewLink = New System.Windows.Forms.Button()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteFTP = New System.Windows.Forms.Button()
        Me.lblFTPDetails = New System.Windows.Forms.Label()
        Me.btnAddFTP = New System.Windows.Forms.Button()
        Me.btnViewFTP = New System.Windows.Forms.Button()
        Me.btnRefreshEmployee = New System.Windows.Forms.Button()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        Me.btnmnuEnqAttachment = New System.Windows.Forms.Button()
        Me.cmsAttachment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAttachmentView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAttachmentAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAttachmentDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtTotalAmount = New System.Windows.Forms.TextBox()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.grdFTP = New System.Windows.Forms.DataGridView()
        Me.btnmnuCmsAttachS = New System.Windows.Forms.Button()
        Me.cmsFTP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Dim UltraTab1 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As New Infragistics.Win.UltraWinTabControl.UltraTab()
        CType(Me.utcNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLeadContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.Location = New System.Drawing.Point(31, 37)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(95, 17)
        Me.lblEnquiryNo.Text = "Lead No."
        Me.lblEnquiryNo.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblEnquiryNo)
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.Location = New System.Drawing.Point(130, 34)
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.Size = New System.Drawing.Size(130, 23)
        Me.utpcGeneral.Controls.Add(Me.txtEnquiryNo)
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(31, 70)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(95, 17)
        Me.lblName.Text = "Name"
        Me.lblName.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblName)
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(130, 67)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtName)
        '
        'picCustomer
        '
        Me.picCustomer.Location = New System.Drawing.Point(104, 67)
        Me.picCustomer.Name = "picCustomer"
        Me.picCustomer.Size = New System.Drawing.Size(22, 22)
        Me.picCustomer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCustomer.Visible = False
        Me.utpcGeneral.Controls.Add(Me.picCustomer)
        '
        'btnCustOpen
        '
        Me.btnCustOpen.Location = New System.Drawing.Point(378, 67)
        Me.btnCustOpen.Name = "btnCustOpen"
        Me.btnCustOpen.Size = New System.Drawing.Size(50, 23)
        Me.btnCustOpen.Text = "Open"
        Me.utpcGeneral.Controls.Add(Me.btnCustOpen)
        '
        'lblContactPerson
        '
        Me.lblContactPerson.Location = New System.Drawing.Point(31, 100)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(95, 17)
        Me.lblContactPerson.Text = "Contact Person"
        Me.lblContactPerson.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Location = New System.Drawing.Point(130, 97)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(300, 23)
        Me.utpcGeneral.Controls.Add(Me.txtContactPerson)
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(31, 131)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(95, 17)
        Me.lblAddress.Text = "Address"
        Me.lblAddress.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(130, 128)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(300, 66)
        Me.txtAddress.Multiline = True
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(31, 204)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(95, 17)
        Me.lblTelephone.Text = "Telephone"
        Me.lblTelephone.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        '
        'txtTelNo
        '
        Me.txtTelNo.Location = New System.Drawing.Point(130, 201)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(300, 23)
        Me.utpcGeneral.Controls.Add(Me.txtTelNo)
        '
        'lblMobile
        '
        Me.lblMobile.Location = New System.Drawing.Point(31, 234)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(95, 17)
        Me.lblMobile.Text = "Mobile"
        Me.lblMobile.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblMobile)
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Location = New System.Drawing.Point(130, 231)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(300, 23)
        Me.utpcGeneral.Controls.Add(Me.txtMobileNo)
        '
        'lblEmailId
        '
        Me.lblEmailId.Location = New System.Drawing.Point(31, 264)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(95, 17)
        Me.lblEmailId.Text = "Email"
        Me.lblEmailId.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        '
        'txtEmailId
        '
        Me.txtEmailId.Location = New System.Drawing.Point(130, 261)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtEmailId)
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(378, 261)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(50, 23)
        Me.btnEmail.Text = "Mail"
        Me.utpcGeneral.Controls.Add(Me.btnEmail)
        '
        'lblWebsite
        '
        Me.lblWebsite.Location = New System.Drawing.Point(31, 294)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(95, 17)
        Me.lblWebsite.Text = "Website"
        Me.lblWebsite.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblWebsite)
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(130, 291)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtWebsite)
        '
        'btnWww
        '
        Me.btnWww.Location = New System.Drawing.Point(378, 291)
        Me.btnWww.Name = "btnWww"
        Me.btnWww.Size = New System.Drawing.Size(50, 23)
        Me.btnWww.Text = "Web"
        Me.utpcGeneral.Controls.Add(Me.btnWww)
        '
        'lblCustType
        '
        Me.lblCustType.Location = New System.Drawing.Point(31, 324)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(95, 17)
        Me.lblCustType.Text = "Customer Type"
        Me.lblCustType.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblCustType)
        '
        'cboCustType
        '
        Me.cboCustType.Location = New System.Drawing.Point(130, 321)
        Me.cboCustType.Name = "cboCustType"
        Me.cboCustType.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboCustType)
        '
        'btnAddCustomerType
        '
        Me.btnAddCustomerType.Location = New System.Drawing.Point(378, 321)
        Me.btnAddCustomerType.Name = "btnAddCustomerType"
        Me.btnAddCustomerType.Size = New System.Drawing.Size(24, 23)
        Me.btnAddCustomerType.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddCustomerType)
        '
        'btnCustomerRefresh
        '
        Me.btnCustomerRefresh.Location = New System.Drawing.Point(404, 321)
        Me.btnCustomerRefresh.Name = "btnCustomerRefresh"
        Me.btnCustomerRefresh.Size = New System.Drawing.Size(24, 23)
        Me.btnCustomerRefresh.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnCustomerRefresh)
        '
        'lblRegion
        '
        Me.lblRegion.Location = New System.Drawing.Point(31, 354)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(95, 17)
        Me.lblRegion.Text = "Region"
        Me.lblRegion.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        '
        'cboRegion
        '
        Me.cboRegion.Location = New System.Drawing.Point(130, 351)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboRegion)
        '
        'btnAddRegion
        '
        Me.btnAddRegion.Location = New System.Drawing.Point(378, 351)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(24, 23)
        Me.btnAddRegion.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddRegion)
        '
        'btnRefreshRegion
        '
        Me.btnRefreshRegion.Location = New System.Drawing.Point(404, 351)
        Me.btnRefreshRegion.Name = "btnRefreshRegion"
        Me.btnRefreshRegion.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshRegion.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshRegion)
        '
        'lblEnqDate
        '
        Me.lblEnqDate.Location = New System.Drawing.Point(484, 37)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(95, 17)
        Me.lblEnqDate.Text = "Date"
        Me.lblEnqDate.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblEnqDate)
        '
        'dtpEnqDate
        '
        Me.dtpEnqDate.Location = New System.Drawing.Point(604, 34)
        Me.dtpEnqDate.Name = "dtpEnqDate"
        Me.dtpEnqDate.Size = New System.Drawing.Size(140, 23)
        Me.dtpEnqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnqDate.CustomFormat = "dd-MMM-yyyy"
        Me.utpcGeneral.Controls.Add(Me.dtpEnqDate)
        '
        'lblEnqTime
        '
        Me.lblEnqTime.Location = New System.Drawing.Point(760, 37)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(40, 17)
        Me.lblEnqTime.Text = "Time"
        Me.lblEnqTime.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblEnqTime)
        '
        'dtpEnqTime
        '
        Me.dtpEnqTime.Location = New System.Drawing.Point(804, 34)
        Me.dtpEnqTime.Name = "dtpEnqTime"
        Me.dtpEnqTime.Size = New System.Drawing.Size(100, 23)
        Me.dtpEnqTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpEnqTime.ShowUpDown = True
        Me.utpcGeneral.Controls.Add(Me.dtpEnqTime)
        '
        'lblSource
        '
        Me.lblSource.Location = New System.Drawing.Point(484, 73)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(95, 17)
        Me.lblSource.Text = "Source"
        Me.lblSource.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblSource)
        '
        'cboSource
        '
        Me.cboSource.Location = New System.Drawing.Point(604, 70)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboSource)
        '
        'btnAddSource
        '
        Me.btnAddSource.Location = New System.Drawing.Point(854, 70)
        Me.btnAddSource.Name = "btnAddSource"
        Me.btnAddSource.Size = New System.Drawing.Size(24, 23)
        Me.btnAddSource.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddSource)
        '
        'btnRefreshSource
        '
        Me.btnRefreshSource.Location = New System.Drawing.Point(880, 70)
        Me.btnRefreshSource.Name = "btnRefreshSource"
        Me.btnRefreshSource.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshSource.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshSource)
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(484, 105)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(95, 17)
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblPriority)
        '
        'cboPriority
        '
        Me.cboPriority.Location = New System.Drawing.Point(604, 102)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboPriority)
        '
        'btnAddPriority
        '
        Me.btnAddPriority.Location = New System.Drawing.Point(854, 102)
        Me.btnAddPriority.Name = "btnAddPriority"
        Me.btnAddPriority.Size = New System.Drawing.Size(24, 23)
        Me.btnAddPriority.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddPriority)
        '
        'bntRefreshPriority
        '
        Me.bntRefreshPriority.Location = New System.Drawing.Point(880, 102)
        Me.bntRefreshPriority.Name = "bntRefreshPriority"
        Me.bntRefreshPriority.Size = New System.Drawing.Size(24, 23)
        Me.bntRefreshPriority.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.bntRefreshPriority)
        '
        'lblLeadStage
        '
        Me.lblLeadStage.Location = New System.Drawing.Point(484, 137)
        Me.lblLeadStage.Name = "lblLeadStage"
        Me.lblLeadStage.Size = New System.Drawing.Size(95, 17)
        Me.lblLeadStage.Text = "Lead Stage"
        Me.lblLeadStage.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblLeadStage)
        '
        'cboEnqStage
        '
        Me.cboEnqStage.Location = New System.Drawing.Point(604, 134)
        Me.cboEnqStage.Name = "cboEnqStage"
        Me.cboEnqStage.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboEnqStage)
        '
        'btnAddEnqStage
        '
        Me.btnAddEnqStage.Location = New System.Drawing.Point(854, 134)
        Me.btnAddEnqStage.Name = "btnAddEnqStage"
        Me.btnAddEnqStage.Size = New System.Drawing.Size(24, 23)
        Me.btnAddEnqStage.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddEnqStage)
        '
        'btnRefreshEnqStage
        '
        Me.btnRefreshEnqStage.Location = New System.Drawing.Point(880, 134)
        Me.btnRefreshEnqStage.Name = "btnRefreshEnqStage"
        Me.btnRefreshEnqStage.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshEnqStage.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshEnqStage)
        '
        'lblReferredby
        '
        Me.lblReferredby.Location = New System.Drawing.Point(484, 168)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(95, 17)
        Me.lblReferredby.Text = "Referred By"
        Me.lblReferredby.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblReferredby)
        '
        'txtReferredBy
        '
        Me.txtReferredBy.Location = New System.Drawing.Point(604, 165)
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtReferredBy)
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.Location = New System.Drawing.Point(484, 199)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Size = New System.Drawing.Size(95, 17)
        Me.lblAssignedTo.Text = "Assigned To"
        Me.lblAssignedTo.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblAssignedTo)
        '
        'cboEmpAssignedTo
        '
        Me.cboEmpAssignedTo.Location = New System.Drawing.Point(604, 196)
        Me.cboEmpAssignedTo.Name = "cboEmpAssignedTo"
        Me.cboEmpAssignedTo.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboEmpAssignedTo)
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Location = New System.Drawing.Point(854, 196)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(24, 23)
        Me.btnAddEmployee.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddEmployee)
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(880, 196)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshEmployee.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshEmployee)
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(484, 233)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(95, 17)
        Me.lblStatus.Text = "Status"
        Me.lblStatus.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblStatus)
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(604, 230)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtStatus)
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(484, 262)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(95, 17)
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblAmount)
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(604, 259)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtAmount)
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.Location = New System.Drawing.Point(484, 293)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(95, 17)
        Me.lblAttendedBy.Text = "Attended By"
        Me.lblAttendedBy.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblAttendedBy)
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.Location = New System.Drawing.Point(604, 290)
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.txtAttendedBy)
        '
        'lblTeam
        '
        Me.lblTeam.Location = New System.Drawing.Point(484, 324)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(95, 17)
        Me.lblTeam.Text = "Team"
        Me.lblTeam.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblTeam)
        '
        'cboTeam
        '
        Me.cboTeam.Location = New System.Drawing.Point(604, 321)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboTeam)
        '
        'btnAddTeam
        '
        Me.btnAddTeam.Location = New System.Drawing.Point(854, 321)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(24, 23)
        Me.btnAddTeam.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddTeam)
        '
        'btnRefreshTeam
        '
        Me.btnRefreshTeam.Location = New System.Drawing.Point(880, 321)
        Me.btnRefreshTeam.Name = "btnRefreshTeam"
        Me.btnRefreshTeam.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshTeam.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshTeam)
        '
        'lblEnqType
        '
        Me.lblEnqType.Location = New System.Drawing.Point(484, 354)
        Me.lblEnqType.Name = "lblEnqType"
        Me.lblEnqType.Size = New System.Drawing.Size(95, 17)
        Me.lblEnqType.Text = "Lead Type"
        Me.lblEnqType.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblEnqType)
        '
        'cboEnqType
        '
        Me.cboEnqType.Location = New System.Drawing.Point(604, 351)
        Me.cboEnqType.Name = "cboEnqType"
        Me.cboEnqType.Size = New System.Drawing.Size(242, 23)
        Me.utpcGeneral.Controls.Add(Me.cboEnqType)
        '
        'btnAddEnqType
        '
        Me.btnAddEnqType.Location = New System.Drawing.Point(854, 351)
        Me.btnAddEnqType.Name = "btnAddEnqType"
        Me.btnAddEnqType.Size = New System.Drawing.Size(24, 23)
        Me.btnAddEnqType.Text = "+"
        Me.utpcGeneral.Controls.Add(Me.btnAddEnqType)
        '
        'btnRefreshEnqType
        '
        Me.btnRefreshEnqType.Location = New System.Drawing.Point(880, 351)
        Me.btnRefreshEnqType.Name = "btnRefreshEnqType"
        Me.btnRefreshEnqType.Size = New System.Drawing.Size(24, 23)
        Me.btnRefreshEnqType.Text = "R"
        Me.utpcGeneral.Controls.Add(Me.btnRefreshEnqType)
        '
        'lblClosureDate
        '
        Me.lblClosureDate.Location = New System.Drawing.Point(484, 384)
        Me.lblClosureDate.Name = "lblClosureDate"
        Me.lblClosureDate.Size = New System.Drawing.Size(95, 17)
        Me.lblClosureDate.Text = "Closure Date"
        Me.lblClosureDate.AutoSize = False
        Me.utpcGeneral.Controls.Add(Me.lblClosureDate)
        '
        'dtpClosureDate
        '
        Me.dtpClosureDate.Location = New System.Drawing.Point(604, 381)
        Me.dtpClosureDate.Name = "dtpClosureDate"
        Me.dtpClosureDate.Size = New System.Drawing.Size(140, 23)
        Me.dtpClosureDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpClosureDate.CustomFormat = "dd-MMM-yyyy"
        Me.utpcGeneral.Controls.Add(Me.dtpClosureDate)
        '
        'pbClosure
        '
        Me.pbClosure.Location = New System.Drawing.Point(920, 34)
        Me.pbClosure.Name = "pbClosure"
        Me.pbClosure.Size = New System.Drawing.Size(64, 64)
        Me.pbClosure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbClosure.Visible = False
        Me.utpcGeneral.Controls.Add(Me.pbClosure)
        '
        'lblClosureStatus
        '
        Me.lblClosureStatus.Location = New System.Drawing.Point(920, 102)
        Me.lblClosureStatus.Name = "lblClosureStatus"
        Me.lblClosureStatus.Size = New System.Drawing.Size(64, 17)
        Me.lblClosureStatus.AutoSize = False
        Me.lblClosureStatus.Visible = False
        Me.utpcGeneral.Controls.Add(Me.lblClosureStatus)
        '
        'lblProductDetails
        '
        Me.lblProductDetails.Location = New System.Drawing.Point(8, 8)
        Me.lblProductDetails.Name = "lblProductDetails"
        Me.lblProductDetails.Size = New System.Drawing.Size(200, 17)
        Me.lblProductDetails.Text = "Product Details"
        Me.lblProductDetails.AutoSize = False
        Me.utpcTeam.Controls.Add(Me.lblProductDetails)
        '
        'btnmnuPro
        '
        Me.btnmnuPro.Location = New System.Drawing.Point(210, 4)
        Me.btnmnuPro.Name = "btnmnuPro"
        Me.btnmnuPro.Size = New System.Drawing.Size(60, 23)
        Me.btnmnuPro.Text = "Menu"
        Me.utpcTeam.Controls.Add(Me.btnmnuPro)
        '
        'btnProdAdd
        '
        Me.btnProdAdd.Location = New System.Drawing.Point(274, 4)
        Me.btnProdAdd.Name = "btnProdAdd"
        Me.btnProdAdd.Size = New System.Drawing.Size(60, 23)
        Me.btnProdAdd.Text = "Add"
        Me.utpcTeam.Controls.Add(Me.btnProdAdd)
        '
        'btnProdEdit
        '
        Me.btnProdEdit.Location = New System.Drawing.Point(338, 4)
        Me.btnProdEdit.Name = "btnProdEdit"
        Me.btnProdEdit.Size = New System.Drawing.Size(60, 23)
        Me.btnProdEdit.Text = "Edit"
        Me.utpcTeam.Controls.Add(Me.btnProdEdit)
        '
        'btnProdDelete
        '
        Me.btnProdDelete.Location = New System.Drawing.Point(402, 4)
        Me.btnProdDelete.Name = "btnProdDelete"
        Me.btnProdDelete.Size = New System.Drawing.Size(60, 23)
        Me.btnProdDelete.Text = "Delete"
        Me.utpcTeam.Controls.Add(Me.btnProdDelete)
        '
        'cboSysProductUpload
        '
        Me.cboSysProductUpload.Location = New System.Drawing.Point(500, 4)
        Me.cboSysProductUpload.Name = "cboSysProductUpload"
        Me.cboSysProductUpload.Size = New System.Drawing.Size(150, 23)
        Me.cboSysProductUpload.Visible = False
        Me.utpcTeam.Controls.Add(Me.cboSysProductUpload)
        '
        'cboSysBrandUpload
        '
        Me.cboSysBrandUpload.Location = New System.Drawing.Point(654, 4)
        Me.cboSysBrandUpload.Name = "cboSysBrandUpload"
        Me.cboSysBrandUpload.Size = New System.Drawing.Size(150, 23)
        Me.cboSysBrandUpload.Visible = False
        Me.utpcTeam.Controls.Add(Me.cboSysBrandUpload)
        '
        'grdProductDetail
        '
        Me.grdProductDetail.Location = New System.Drawing.Point(8, 32)
        Me.grdProductDetail.Name = "grdProductDetail"
        Me.grdProductDetail.Size = New System.Drawing.Size(960, 330)
        Me.grdProductDetail.AllowUserToAddRows = False
        Me.grdProductDetail.AllowUserToDeleteRows = False
        Me.grdProductDetail.ReadOnly = True
        Me.grdProductDetail.RowHeadersVisible = False
        Me.grdProductDetail.MultiSelect = False
        Me.grdProductDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetail.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdProductDetail.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.utpcTeam.Controls.Add(Me.grdProductDetail)
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Location = New System.Drawing.Point(700, 372)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(100, 17)
        Me.lblTotalAmount.Text = "Total Amount"
        Me.lblTotalAmount.AutoSize = False
        Me.utpcTeam.Controls.Add(Me.lblTotalAmount)
        '
        'txtTotalAmount
        '
        Me.txtTotalAmount.Location = New System.Drawing.Point(808, 369)
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Size = New System.Drawing.Size(160, 23)
        Me.txtTotalAmount.ReadOnly = True
        Me.utpcTeam.Controls.Add(Me.txtTotalAmount)
        '
        'lblAttDetails
        '
        Me.lblAttDetails.Location = New System.Drawing.Point(8, 8)
        Me.lblAttDetails.Name = "lblAttDetails"
        Me.lblAttDetails.Size = New System.Drawing.Size(200, 17)
        Me.lblAttDetails.Text = "Attachment Details"
        Me.lblAttDetails.AutoSize = False
        Me.UltraTabPageControl1.Controls.Add(Me.lblAttDetails)
        '
        'btnmnuEnqAttachment
        '
        Me.btnmnuEnqAttachment.Location = New System.Drawing.Point(210, 4)
        Me.btnmnuEnqAttachment.Name = "btnmnuEnqAttachment"
        Me.btnmnuEnqAttachment.Size = New System.Drawing.Size(60, 23)
        Me.btnmnuEnqAttachment.Text = "Menu"
        Me.UltraTabPageControl1.Controls.Add(Me.btnmnuEnqAttachment)
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(274, 4)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(60, 23)
        Me.btnAddFile.Text = "Add"
        Me.UltraTabPageControl1.Controls.Add(Me.btnAddFile)
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(338, 4)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(60, 23)
        Me.btnViewFile.Text = "View"
        Me.UltraTabPageControl1.Controls.Add(Me.btnViewFile)
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Location = New System.Drawing.Point(402, 4)
        Me.btnDeleteFile.Name = "btnDeleteFile"
        Me.btnDeleteFile.Size = New System.Drawing.Size(60, 23)
        Me.btnDeleteFile.Text = "Delete"
        Me.UltraTabPageControl1.Controls.Add(Me.btnDeleteFile)
        '
        'grdAttachment
        '
        Me.grdAttachment.Location = New System.Drawing.Point(8, 32)
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.Size = New System.Drawing.Size(960, 360)
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdAttachment.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl1.Controls.Add(Me.grdAttachment)
        '
        'lblLinkDetails
        '
        Me.lblLinkDetails.Location = New System.Drawing.Point(8, 8)
        Me.lblLinkDetails.Name = "lblLinkDetails"
        Me.lblLinkDetails.Size = New System.Drawing.Size(200, 17)
        Me.lblLinkDetails.Text = "Link Details"
        Me.lblLinkDetails.AutoSize = False
        Me.UltraTabPageControl2.Controls.Add(Me.lblLinkDetails)
        '
        'btnAddLink
        '
        Me.btnAddLink.Location = New System.Drawing.Point(274, 4)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(60, 23)
        Me.btnAddLink.Text = "Add"
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddLink)
        '
        'btnViewLink
        '
        Me.btnViewLink.Location = New System.Drawing.Point(338, 4)
        Me.btnViewLink.Name = "btnViewLink"
        Me.btnViewLink.Size = New System.Drawing.Size(60, 23)
        Me.btnViewLink.Text = "View"
        Me.UltraTabPageControl2.Controls.Add(Me.btnViewLink)
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.Location = New System.Drawing.Point(402, 4)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(60, 23)
        Me.btnDeleteLink.Text = "Delete"
        Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteLink)
        '
        'grdLink
        '
        Me.grdLink.Location = New System.Drawing.Point(8, 32)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(960, 360)
        Me.grdLink.AllowUserToAddRows = False
        Me.grdLink.AllowUserToDeleteRows = False
        Me.grdLink.ReadOnly = True
        Me.grdLink.RowHeadersVisible = False
        Me.grdLink.MultiSelect = False
        Me.grdLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLink.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdLink.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl2.Controls.Add(Me.grdLink)
        '
        'lblFTPDetails
        '
        Me.lblFTPDetails.Location = New System.Drawing.Point(8, 8)
        Me.lblFTPDetails.Name = "lblFTPDetails"
        Me.lblFTPDetails.Size = New System.Drawing.Size(200, 17)
        Me.lblFTPDetails.Text = "Attachment Details"
        Me.lblFTPDetails.AutoSize = False
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTPDetails)
        '
        'btnmnuCmsAttachS
        '
        Me.btnmnuCmsAttachS.Location = New System.Drawing.Point(210, 4)
        Me.btnmnuCmsAttachS.Name = "btnmnuCmsAttachS"
        Me.btnmnuCmsAttachS.Size = New System.Drawing.Size(60, 23)
        Me.btnmnuCmsAttachS.Text = "Menu"
        Me.UltraTabPageControl3.Controls.Add(Me.btnmnuCmsAttachS)
        '
        'btnAddFTP
        '
        Me.btnAddFTP.Location = New System.Drawing.Point(274, 4)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(60, 23)
        Me.btnAddFTP.Text = "Add"
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddFTP)
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(338, 4)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(60, 23)
        Me.btnViewFTP.Text = "View"
        Me.UltraTabPageControl3.Controls.Add(Me.btnViewFTP)
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.Location = New System.Drawing.Point(402, 4)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(60, 23)
        Me.btnDeleteFTP.Text = "Delete"
        Me.UltraTabPageControl3.Controls.Add(Me.btnDeleteFTP)
        '
        'grdFTP
        '
        Me.grdFTP.Location = New System.Drawing.Point(8, 32)
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.Size = New System.Drawing.Size(960, 360)
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFTP.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        '
        'lblLeadContact
        '
        Me.lblLeadContact.Location = New System.Drawing.Point(8, 8)
        Me.lblLeadContact.Name = "lblLeadContact"
        Me.lblLeadContact.Size = New System.Drawing.Size(200, 17)
        Me.lblLeadContact.Text = "Contact Details"
        Me.lblLeadContact.AutoSize = False
        Me.UltraTabPageControl4.Controls.Add(Me.lblLeadContact)
        '
        'btnmnuContact
        '
        Me.btnmnuContact.Location = New System.Drawing.Point(210, 4)
        Me.btnmnuContact.Name = "btnmnuContact"
        Me.btnmnuContact.Size = New System.Drawing.Size(60, 23)
        Me.btnmnuContact.Text = "Menu"
        Me.UltraTabPageControl4.Controls.Add(Me.btnmnuContact)
        '
        'grdLeadContact
        '
        Me.grdLeadContact.Location = New System.Drawing.Point(8, 32)
        Me.grdLeadContact.Name = "grdLeadContact"
        Me.grdLeadContact.Size = New System.Drawing.Size(960, 360)
        Me.grdLeadContact.AllowUserToAddRows = False
        Me.grdLeadContact.AllowUserToDeleteRows = False
        Me.grdLeadContact.ReadOnly = True
        Me.grdLeadContact.RowHeadersVisible = False
        Me.grdLeadContact.MultiSelect = False
        Me.grdLeadContact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeadContact.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdLeadContact.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraTabPageControl4.Controls.Add(Me.grdLeadContact)
        '
        'lblNotifyEmployee
        '
        Me.lblNotifyEmployee.Location = New System.Drawing.Point(20, 20)
        Me.lblNotifyEmployee.Name = "lblNotifyEmployee"
        Me.lblNotifyEmployee.Size = New System.Drawing.Size(200, 17)
        Me.lblNotifyEmployee.Text = "Notify Employee"
        Me.lblNotifyEmployee.AutoSize = False
        Me.UltraTabPageControl5.Controls.Add(Me.lblNotifyEmployee)
        '
        'chkEmpMail
        '
        Me.chkEmpMail.Location = New System.Drawing.Point(40, 45)
        Me.chkEmpMail.Name = "chkEmpMail"
        Me.chkEmpMail.Size = New System.Drawing.Size(120, 21)
        Me.chkEmpMail.Text = "Mail"
        Me.chkEmpMail.UseVisualStyleBackColor = True
        Me.UltraTabPageControl5.Controls.Add(Me.chkEmpMail)
        '
        'chkEmpSMS
        '
        Me.chkEmpSMS.Location = New System.Drawing.Point(170, 45)
        Me.chkEmpSMS.Name = "chkEmpSMS"
        Me.chkEmpSMS.Size = New System.Drawing.Size(120, 21)
        Me.chkEmpSMS.Text = "SMS"
        Me.chkEmpSMS.UseVisualStyleBackColor = True
        Me.UltraTabPageControl5.Controls.Add(Me.chkEmpSMS)
        '
        'lblNotifyCustomer
        '
        Me.lblNotifyCustomer.Location = New System.Drawing.Point(20, 80)
        Me.lblNotifyCustomer.Name = "lblNotifyCustomer"
        Me.lblNotifyCustomer.Size = New System.Drawing.Size(200, 17)
        Me.lblNotifyCustomer.Text = "Notify Customer"
        Me.lblNotifyCustomer.AutoSize = False
        Me.UltraTabPageControl5.Controls.Add(Me.lblNotifyCustomer)
        '
        'chkCusMail
        '
        Me.chkCusMail.Location = New System.Drawing.Point(40, 105)
        Me.chkCusMail.Name = "chkCusMail"
        Me.chkCusMail.Size = New System.Drawing.Size(120, 21)
        Me.chkCusMail.Text = "Mail"
        Me.chkCusMail.UseVisualStyleBackColor = True
        Me.UltraTabPageControl5.Controls.Add(Me.chkCusMail)
        '
        'chkCusSMS
        '
        Me.chkCusSMS.Location = New System.Drawing.Point(170, 105)
        Me.chkCusSMS.Name = "chkCusSMS"
        Me.chkCusSMS.Size = New System.Drawing.Size(120, 21)
        Me.chkCusSMS.Text = "SMS"
        Me.chkCusSMS.UseVisualStyleBackColor = True
        Me.UltraTabPageControl5.Controls.Add(Me.chkCusSMS)
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(8, 8)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(100, 17)
        Me.lblRemarks.Text = "Notes"
        Me.lblRemarks.AutoSize = False
        Me.UltraTabPageControl6.Controls.Add(Me.lblRemarks)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Location = New System.Drawing.Point(860, 8)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(108, 17)
        Me.lblNotesCount.AutoSize = False
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UltraTabPageControl6.Controls.Add(Me.lblNotesCount)
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(8, 30)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(960, 200)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UltraTabPageControl6.Controls.Add(Me.txtRemarks)
        '
        'lblSearchName
        '
        Me.lblSearchName.Location = New System.Drawing.Point(20, 14)
        Me.lblSearchName.Name = "lblSearchName"
        Me.lblSearchName.Size = New System.Drawing.Size(90, 17)
        Me.lblSearchName.Text = "Name"
        Me.lblSearchName.AutoSize = False
        Me.uegbpSLead.Controls.Add(Me.lblSearchName)
        '
        'txtSName
        '
        Me.txtSName.Location = New System.Drawing.Point(115, 11)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(200, 23)
        Me.uegbpSLead.Controls.Add(Me.txtSName)
        '
        'lblSearchText
        '
        Me.lblSearchText.Location = New System.Drawing.Point(20, 44)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(90, 17)
        Me.lblSearchText.Text = "Search By"
        Me.lblSearchText.AutoSize = False
        Me.uegbpSLead.Controls.Add(Me.lblSearchText)
        '
        'cboSearchText
        '
        Me.cboSearchText.Location = New System.Drawing.Point(115, 41)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(150, 23)
        Me.cboSearchText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uegbpSLead.Controls.Add(Me.cboSearchText)
        '
        'txtSearchValue
        '
        Me.txtSearchValue.Location = New System.Drawing.Point(270, 41)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(200, 23)
        Me.uegbpSLead.Controls.Add(Me.txtSearchValue)
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.Location = New System.Drawing.Point(20, 74)
        Me.lblSearchCombo.Name = "lblSearchCombo"
        Me.lblSearchCombo.Size = New System.Drawing.Size(90, 17)
        Me.lblSearchCombo.Text = "Search In"
        Me.lblSearchCombo.AutoSize = False
        Me.uegbpSLead.Controls.Add(Me.lblSearchCombo)
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.Location = New System.Drawing.Point(115, 71)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(150, 23)
        Me.cboSearchCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uegbpSLead.Controls.Add(Me.cboSearchCombo)
        '
        'cboSearchValue
        '
        Me.cboSearchValue.Location = New System.Drawing.Point(270, 71)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(200, 23)
        Me.uegbpSLead.Controls.Add(Me.cboSearchValue)
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(20, 104)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(90, 25)
        Me.btnShowAll.Text = "Show All"
        Me.uegbpSLead.Controls.Add(Me.btnShowAll)
        '
        'btnSerach
        '
        Me.btnSerach.Location = New System.Drawing.Point(480, 104)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(90, 25)
        Me.btnSerach.Text = "Search"
        Me.uegbpSLead.Controls.Add(Me.btnSerach)
        '
        'btnSearchClose
        '
        Me.btnSearchClose.Location = New System.Drawing.Point(560, 4)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(24, 23)
        Me.btnSearchClose.Text = "X"
        Me.uegbpSLead.Controls.Add(Me.btnSearchClose)
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(17, 18)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(65, 17)
        Me.lblFromDate.Text = "From"
        Me.lblFromDate.AutoSize = False
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblFromDate)
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(88, 14)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(120, 23)
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpFromDate)
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(218, 18)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(22, 17)
        Me.lblToDate.Text = "To"
        Me.lblToDate.AutoSize = False
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblToDate)
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(243, 14)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(120, 23)
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpToDate)
        '
        'lblDateFilterName
        '
        Me.lblDateFilterName.Location = New System.Drawing.Point(17, 47)
        Me.lblDateFilterName.Name = "lblDateFilterName"
        Me.lblDateFilterName.Size = New System.Drawing.Size(65, 17)
        Me.lblDateFilterName.Text = "Name"
        Me.lblDateFilterName.AutoSize = False
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblDateFilterName)
        '
        'txtDateFilterName
        '
        Me.txtDateFilterName.Location = New System.Drawing.Point(88, 44)
        Me.txtDateFilterName.Name = "txtDateFilterName"
        Me.txtDateFilterName.Size = New System.Drawing.Size(180, 23)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.txtDateFilterName)
        '
        'btnDateFilterSearch
        '
        Me.btnDateFilterSearch.Location = New System.Drawing.Point(272, 44)
        Me.btnDateFilterSearch.Name = "btnDateFilterSearch"
        Me.btnDateFilterSearch.Size = New System.Drawing.Size(24, 23)
        Me.btnDateFilterSearch.Text = "..."
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnDateFilterSearch)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(17, 76)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(65, 17)
        Me.lblDate.Text = "Date"
        Me.lblDate.AutoSize = False
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblDate)
        '
        'cboDateFilter
        '
        Me.cboDateFilter.Location = New System.Drawing.Point(88, 73)
        Me.cboDateFilter.Name = "cboDateFilter"
        Me.cboDateFilter.Size = New System.Drawing.Size(180, 23)
        Me.cboDateFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.cboDateFilter)
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(316, 84)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(70, 25)
        Me.btnFilter.Text = "Filter"
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnFilter)
        '
        'btnCloseFilter
        '
        Me.btnCloseFilter.Location = New System.Drawing.Point(370, 2)
        Me.btnCloseFilter.Name = "btnCloseFilter"
        Me.btnCloseFilter.Size = New System.Drawing.Size(24, 23)
        Me.btnCloseFilter.Text = "X"
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnCloseFilter)
        '
        'lblLeadGridLabel
        '
        Me.lblLeadGridLabel.Location = New System.Drawing.Point(4, 478)
        Me.lblLeadGridLabel.Name = "lblLeadGridLabel"
        Me.lblLeadGridLabel.Size = New System.Drawing.Size(300, 17)
        Me.lblLeadGridLabel.Text = "Leads"
        Me.lblLeadGridLabel.AutoSize = False
        Me.lblLeadGridLabel.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.lblLeadGridLabel)
        '
        'lblEnqTotal
        '
        Me.lblEnqTotal.Location = New System.Drawing.Point(700, 478)
        Me.lblEnqTotal.Name = "lblEnqTotal"
        Me.lblEnqTotal.Size = New System.Drawing.Size(290, 17)
        Me.lblEnqTotal.AutoSize = False
        Me.lblEnqTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEnqTotal.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.lblEnqTotal)
        '
        'grdNewEnquiry
        '
        Me.grdNewEnquiry.Location = New System.Drawing.Point(0, 498)
        Me.grdNewEnquiry.Name = "grdNewEnquiry"
        Me.grdNewEnquiry.Size = New System.Drawing.Size(1000, 222)
        Me.grdNewEnquiry.AllowUserToAddRows = False
        Me.grdNewEnquiry.AllowUserToDeleteRows = False
        Me.grdNewEnquiry.ReadOnly = True
        Me.grdNewEnquiry.RowHeadersVisible = False
        Me.grdNewEnquiry.MultiSelect = False
        Me.grdNewEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNewEnquiry.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdNewEnquiry.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.grdNewEnquiry)
        Me.txtName.ContextMenuStrip = Me.contextmenuNameCase
        Me.txtContactPerson.ContextMenuStrip = Me.contxtMenuCPCase
        '
        'utcNewEnquiry: one tab per page, selected by key in the code
        '
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcNewEnquiry.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.utpcGeneral)
        UltraTab1.Key = "EHEnquiryDetails"
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Lead Details"
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.utpcTeam)
        UltraTab2.Key = "EHProductDetails"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "Products"
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl4)
        UltraTab3.Key = "EnqLeadContact"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Contacts"
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl1)
        UltraTab4.Key = "EHAttachment"
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Attachment"
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl3)
        UltraTab5.Key = "EHAttachments"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Attachment(S)"
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl2)
        UltraTab6.Key = "EHLink"
        UltraTab6.TabPage = Me.UltraTabPageControl2
        UltraTab6.Text = "Link"
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl6)
        UltraTab7.Key = "EHNotes"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Notes"
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.AutoScroll = True
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl5)
        UltraTab8.Key = "Notify"
        UltraTab8.TabPage = Me.UltraTabPageControl5
        UltraTab8.Text = "Notify"
        Me.utcNewEnquiry.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8})
        Me.utcNewEnquiry.Location = New System.Drawing.Point(0, 44)
        Me.utcNewEnquiry.Name = "utcNewEnquiry"
        Me.utcNewEnquiry.Size = New System.Drawing.Size(1000, 430)
        Me.utcNewEnquiry.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Controls.Add(Me.utcNewEnquiry)
        '
        'SearchBox: hidden until shown from the tool strip; dragged by its header
        '
        Me.uegbpSLead.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uegbpSLead.Name = "uegbpSLead"
        Me.SearchBox.Controls.Add(Me.uegbpSLead)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(600, 165)
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.SearchBox.Location = New System.Drawing.Point(400, 40)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(600, 165)
        Me.SearchBox.Text = "Search Lead"
        Me.SearchBox.Visible = False
        Me.Controls.Add(Me.SearchBox)
        '
        'uegbDateFilter: hidden until shown from the tool strip; dragged by its header
        '
        Me.UltraExpandableGroupBoxPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel3.Name = "UltraExpandableGroupBoxPanel3"
        Me.uegbDateFilter.Controls.Add(Me.UltraExpandableGroupBoxPanel3)
        Me.uegbDateFilter.ExpandedSize = New System.Drawing.Size(400, 165)
        Me.uegbDateFilter.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Me.uegbDateFilter.Location = New System.Drawing.Point(100, 40)
        Me.uegbDateFilter.Name = "uegbDateFilter"
        Me.uegbDateFilter.Size = New System.Drawing.Size(400, 165)
        Me.uegbDateFilter.Text = "Date Filter"
        Me.uegbDateFilter.Visible = False
        Me.Controls.Add(Me.uegbDateFilter)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspIcon, Me.tsptitle, Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnRefreshLead, Me.btnShowSearch, Me.tsbFilter, Me.tsddOptions, Me.tsddbPrint, Me.btnClose})
        Me.ContextMenuProduct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmEdit, Me.tsmDelete, Me.tsmProductMore})
        Me.tsmProductMore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProdcutBulkAddExcel, Me.tsmProdcutBulkAddExcelPaste, Me.tsmProdcutBulkAddExcelCopyHeader, Me.tsmProdcutDeleteAll})
        Me.contxtMenuCPCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripCPuppercase, Me.toolstripCpLowercase, Me.toolstripCpPropercase})
        Me.contextmenuNameCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripUpperCase, Me.toolstripLowerCase, Me.toolstripProperCase})
        Me.cmsAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAttachmentView, Me.tsmiAttachmentAdd, Me.tsmiAttachmentDelete})
        Me.cmsFTP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewFile, Me.tsmiAddFile, Me.tsmiDeleteFile})
        Me.cmsContact.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddCon, Me.tsmiEditCon, Me.tsmiDeleteCon})
        Me.tsddOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSMS, Me.tsmiMail, Me.tsmiWhatsUp})
        Me.tsmiSMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSmsExec, Me.tsmiSmsMe, Me.tsmiSMSCustomer})
        Me.tsmiMail.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMailExec, Me.tsmiMailMe, Me.tsmiMailCustomer})
        Me.tsmiWhatsUp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWhatsUpExecutive, Me.tsmiWhatsUpCustomer})
        Me.tsddbPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWon, Me.tsmiHistory})
        Me.tsmiWon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWonPlainPaper, Me.tsmiWonLetterHead})
        Me.tsmiHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHistoryPlainPaper, Me.tsmiHistoryLetterHead})
        Me.cmsQuickDateQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPrevious, Me.tsmiQCurrent, Me.tsmiQNext, Me.tsmiQFinancialYear, Me.tsmiQAll})
        Me.tsmiQPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPreviousWeek, Me.tsmiQPreviousMonth, Me.tsmiQPreviousYear})
        Me.tsmiQCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQCurrentToday, Me.tsmiQCurrentWeek, Me.tsmiQCurrentMonth, Me.tsmiQCurrentYear})
        Me.tsmiQNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQNextWeek, Me.tsmiQNextMonth, Me.tsmiQNextYear})
        Me.tsmiQFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQFinancialYearPrevious, Me.tsmiQFinancialYearCurrent, Me.tsmiQFinancialYearNext})
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll, Me.tsmiCustom})
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCurrent, Me.tsmiFinanNext})
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        Me.btnRefreshLead.Name = "btnRefreshLead"
        Me.btnRefreshLead.Text = "Refresh"
        Me.btnShowSearch.Name = "btnShowSearch"
        Me.btnShowSearch.Text = "Search"
        Me.tsbFilter.Name = "tsbFilter"
        Me.tsbFilter.Text = "Filter"
        Me.tsddOptions.Name = "tsddOptions"
        Me.tsddOptions.Text = "Options"
        Me.tsddbPrint.Name = "tsddbPrint"
        Me.tsddbPrint.Text = "Print"
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Text = "Lead"
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Text = "Add"
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Text = "Edit"
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Text = "Delete"
        Me.tsmProductMore.Name = "tsmProductMore"
        Me.tsmProductMore.Text = "More"
        Me.tsmProdcutBulkAddExcel.Name = "tsmProdcutBulkAddExcel"
        Me.tsmProdcutBulkAddExcel.Text = "Bulk Add (Excel)"
        Me.tsmProdcutBulkAddExcelPaste.Name = "tsmProdcutBulkAddExcelPaste"
        Me.tsmProdcutBulkAddExcelPaste.Text = "Paste from Clipboard"
        Me.tsmProdcutBulkAddExcelCopyHeader.Name = "tsmProdcutBulkAddExcelCopyHeader"
        Me.tsmProdcutBulkAddExcelCopyHeader.Text = "Copy Header"
        Me.tsmProdcutDeleteAll.Name = "tsmProdcutDeleteAll"
        Me.tsmProdcutDeleteAll.Text = "Delete All"
        Me.toolstripCPuppercase.Name = "toolstripCPuppercase"
        Me.toolstripCPuppercase.Text = "UPPER CASE"
        Me.toolstripCpLowercase.Name = "toolstripCpLowercase"
        Me.toolstripCpLowercase.Text = "lower case"
        Me.toolstripCpPropercase.Name = "toolstripCpPropercase"
        Me.toolstripCpPropercase.Text = "Proper Case"
        Me.toolstripUpperCase.Name = "toolstripUpperCase"
        Me.toolstripUpperCase.Text = "UPPER CASE"
        Me.toolstripLowerCase.Name = "toolstripLowerCase"
        Me.toolstripLowerCase.Text = "lower case"
        Me.toolstripProperCase.Name = "toolstripProperCase"
        Me.toolstripProperCase.Text = "Proper Case"
        Me.tsmiAttachmentView.Name = "tsmiAttachmentView"
        Me.tsmiAttachmentView.Text = "View"
        Me.tsmiAttachmentAdd.Name = "tsmiAttachmentAdd"
        Me.tsmiAttachmentAdd.Text = "Add"
        Me.tsmiAttachmentDelete.Name = "tsmiAttachmentDelete"
        Me.tsmiAttachmentDelete.Text = "Delete"
        Me.tsmiViewFile.Name = "tsmiViewFile"
        Me.tsmiViewFile.Text = "View"
        Me.tsmiAddFile.Name = "tsmiAddFile"
        Me.tsmiAddFile.Text = "Add"
        Me.tsmiDeleteFile.Name = "tsmiDeleteFile"
        Me.tsmiDeleteFile.Text = "Delete"
        Me.tsmiAddCon.Name = "tsmiAddCon"
        Me.tsmiAddCon.Text = "Add"
        Me.tsmiEditCon.Name = "tsmiEditCon"
        Me.tsmiEditCon.Text = "Edit"
        Me.tsmiDeleteCon.Name = "tsmiDeleteCon"
        Me.tsmiDeleteCon.Text = "Delete"
        Me.tsmiSMS.Name = "tsmiSMS"
        Me.tsmiSMS.Text = "SMS"
        Me.tsmiMail.Name = "tsmiMail"
        Me.tsmiMail.Text = "Mail"
        Me.tsmiWhatsUp.Name = "tsmiWhatsUp"
        Me.tsmiWhatsUp.Text = "WhatsApp"
        Me.tsmiSmsExec.Name = "tsmiSmsExec"
        Me.tsmiSmsExec.Text = "Executive"
        Me.tsmiSmsMe.Name = "tsmiSmsMe"
        Me.tsmiSmsMe.Text = "Me"
        Me.tsmiSMSCustomer.Name = "tsmiSMSCustomer"
        Me.tsmiSMSCustomer.Text = "Customer"
        Me.tsmiMailExec.Name = "tsmiMailExec"
        Me.tsmiMailExec.Text = "Executive"
        Me.tsmiMailMe.Name = "tsmiMailMe"
        Me.tsmiMailMe.Text = "Me"
        Me.tsmiMailCustomer.Name = "tsmiMailCustomer"
        Me.tsmiMailCustomer.Text = "Customer"
        Me.tsmiWhatsUpExecutive.Name = "tsmiWhatsUpExecutive"
        Me.tsmiWhatsUpExecutive.Text = "Executive"
        Me.tsmiWhatsUpCustomer.Name = "tsmiWhatsUpCustomer"
        Me.tsmiWhatsUpCustomer.Text = "Customer"
        Me.tsmiWon.Name = "tsmiWon"
        Me.tsmiWon.Text = "Won"
        Me.tsmiHistory.Name = "tsmiHistory"
        Me.tsmiHistory.Text = "History"
        Me.tsmiWonPlainPaper.Name = "tsmiWonPlainPaper"
        Me.tsmiWonPlainPaper.Text = "Plain Paper"
        Me.tsmiWonLetterHead.Name = "tsmiWonLetterHead"
        Me.tsmiWonLetterHead.Text = "Letter Head"
        Me.tsmiHistoryPlainPaper.Name = "tsmiHistoryPlainPaper"
        Me.tsmiHistoryPlainPaper.Text = "Plain Paper"
        Me.tsmiHistoryLetterHead.Name = "tsmiHistoryLetterHead"
        Me.tsmiHistoryLetterHead.Text = "Letter Head"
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
        Me.tsbFilter.DropDown = Me.Cmsquickdates
        Me.ContextMenuProduct.Name = "ContextMenuProduct"
        Me.contxtMenuCPCase.Name = "contxtMenuCPCase"
        Me.contextmenuNameCase.Name = "contextmenuNameCase"
        Me.cmsAttachment.Name = "cmsAttachment"
        Me.cmsFTP.Name = "cmsFTP"
        Me.cmsContact.Name = "cmsContact"
        Me.cmsQuickDateQ.Name = "cmsQuickDateQ"
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.tsptitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tspIcon.Name = "tspIcon"
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1000, 40)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Controls.Add(Me.TlStrip)
        Me.ErrNewEnquiry.ContainerControl = Me
        '
        'frmNewEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.KeyPreview = True
        Me.Name = "frmNewEnquiry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lead"
        CType(Me.utcNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLeadContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
