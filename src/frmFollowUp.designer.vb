Partial Class frmFollowUp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtNextFollowupTime = New System.Windows.Forms.TextBox()
        Me.lblNextFollowupDetails = New System.Windows.Forms.Label()
        Me.txtNextFollowupRemarks = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupDate = New System.Windows.Forms.TextBox()
        Me.btnmnuFupDetails = New System.Windows.Forms.Button()
        Me.ContextMenuFollowupDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAddFollowupDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditFollowupDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDeleteFollowupDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grdFollowUp = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkShowNextDetail = New System.Windows.Forms.CheckBox()
        Me.lblProEnquiryFor = New System.Windows.Forms.Label()
        Me.lblEmailId = New System.Windows.Forms.Label()
        Me.txtEnqName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.lstProdEnquiry = New System.Windows.Forms.ListBox()
        Me.txtEnqContact = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtEnqEmailid = New System.Windows.Forms.TextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.txtEnqTeleNo = New System.Windows.Forms.TextBox()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnTentClosureDate = New System.Windows.Forms.Button()
        Me.btnEnquiryType = New System.Windows.Forms.Button()
        Me.txtAssignedTo = New System.Windows.Forms.TextBox()
        Me.lblAssignedTo = New System.Windows.Forms.Label()
        Me.TxtTentClosureDate = New System.Windows.Forms.TextBox()
        Me.lblTentClosureDate = New System.Windows.Forms.Label()
        Me.txtEnqType = New System.Windows.Forms.TextBox()
        Me.lblEnqType = New System.Windows.Forms.Label()
        Me.txtEnqRegion = New System.Windows.Forms.TextBox()
        Me.lblEnqRegion = New System.Windows.Forms.Label()
        Me.picCustomer = New System.Windows.Forms.PictureBox()
        Me.btnPriority = New System.Windows.Forms.Button()
        Me.btnEnqStage = New System.Windows.Forms.Button()
        Me.txtEnqStage = New System.Windows.Forms.TextBox()
        Me.lblLeadStage = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.lblEnqDate = New System.Windows.Forms.Label()
        Me.lblEnqTime = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEnqTime = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEnqDate = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustomerType = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblCustType = New System.Windows.Forms.Label()
        Me.txtAttendedBy = New System.Windows.Forms.TextBox()
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
        Me.txtReferredBy = New System.Windows.Forms.TextBox()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.lblAttendedBy = New System.Windows.Forms.Label()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.lblReferredby = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdContact = New System.Windows.Forms.DataGridView()
        Me.lblContactDetails = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.grdProductDetails = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuFupAttachment = New System.Windows.Forms.Button()
        Me.ContextMenuAttachment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewAttachFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAddAttachFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDeleteAttachFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.grdAttachment = New System.Windows.Forms.DataGridView()
        Me.lblAttDetails = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdFollowupLink = New System.Windows.Forms.DataGridView()
        Me.ContextMenuLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewLinkFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAddLinkFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDeleteLinkFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuCmsAttachemntS = New System.Windows.Forms.Button()
        Me.cmsFTP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiViewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.grdFTP = New System.Windows.Forms.DataGridView()
        Me.lblFTP = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuQuotation = New System.Windows.Forms.Button()
        Me.cmsQuotation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmQuoView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQuoAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQuoRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblQuotation = New System.Windows.Forms.Label()
        Me.grdQuotation = New System.Windows.Forms.DataGridView()
        Me.dtpClosureDate1 = New System.Windows.Forms.DateTimePicker()
        Me.lblClosureDate = New System.Windows.Forms.Label()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnFollowupAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbView = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshFUP = New System.Windows.Forms.ToolStripButton()
        Me.tsbFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmsDateFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiYesterday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTomorrow = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUnattanded = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnFollowUpEdit = New System.Windows.Forms.ToolStripButton()
        Me.btnFollowUpDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsdbOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiChangeEnquiryType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangeTentativeClosureDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddFollowUpDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddAttachment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.ErrFollowUp = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdEnquiry = New System.Windows.Forms.DataGridView()
        Me.cmsShowFupDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddFollowup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMoreDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextFollowupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeEnquiryTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeClosureTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFollowupDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddAttachmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAddFTPFile_contextmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChkShowAll = New System.Windows.Forms.CheckBox()
        Me.lblEnquiryDetails = New System.Windows.Forms.Label()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.chkPendingFup = New System.Windows.Forms.CheckBox()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.txtSEnquiryNo = New System.Windows.Forms.TextBox()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSerach = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tooltipFollowup = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcFollowup = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblFiltered = New System.Windows.Forms.Label()
        Me.uegbCustomSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btncusClose = New System.Windows.Forms.Button()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.btnDateQ = New System.Windows.Forms.Button()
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
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.utpcGeneral.SuspendLayout()
        Me.ContextMenuFollowupDetail.SuspendLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTeam.SuspendLayout()
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.ContextMenuAttachment.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuLink.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.cmsFTP.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.cmsQuotation.SuspendLayout()
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.cmsDateFilter.SuspendLayout()
        CType(Me.ErrFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsShowFupDetails.SuspendLayout()
        Me.contextFollowupMenu.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.utcFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcFollowup.SuspendLayout()
        CType(Me.uegbCustomSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbCustomSearch.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.cmsQuickDateQ.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.AutoScroll = True
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupTime)
        Me.utpcGeneral.Controls.Add(Me.lblNextFollowupDetails)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtNextFollowupDate)
        Me.utpcGeneral.Controls.Add(Me.btnmnuFupDetails)
        Me.utpcGeneral.Controls.Add(Me.Label17)
        Me.utpcGeneral.Controls.Add(Me.Label9)
        Me.utpcGeneral.Controls.Add(Me.grdFollowUp)
        Me.utpcGeneral.Controls.Add(Me.Label6)
        Me.utpcGeneral.Controls.Add(Me.chkShowNextDetail)
        Me.utpcGeneral.Controls.Add(Me.lblProEnquiryFor)
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        Me.utpcGeneral.Controls.Add(Me.txtEnqName)
        Me.utpcGeneral.Controls.Add(Me.Label21)
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        Me.utpcGeneral.Controls.Add(Me.lstProdEnquiry)
        Me.utpcGeneral.Controls.Add(Me.txtEnqContact)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.txtEnqEmailid)
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        Me.utpcGeneral.Controls.Add(Me.txtMobile)
        Me.utpcGeneral.Controls.Add(Me.txtRegion)
        Me.utpcGeneral.Controls.Add(Me.txtEnqTeleNo)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 24)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(956, 428)
        '
        'txtNextFollowupTime
        '
        Me.txtNextFollowupTime.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNextFollowupTime.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupTime.Location = New System.Drawing.Point(825, 235)
        Me.txtNextFollowupTime.MaxLength = 50
        Me.txtNextFollowupTime.Name = "txtNextFollowupTime"
        Me.txtNextFollowupTime.ReadOnly = True
        Me.txtNextFollowupTime.Size = New System.Drawing.Size(80, 23)
        Me.txtNextFollowupTime.TabIndex = 9
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupTime, "Next Followup Time")
        '
        'lblNextFollowupDetails
        '
        Me.lblNextFollowupDetails.AutoSize = True
        Me.lblNextFollowupDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFollowupDetails.Location = New System.Drawing.Point(603, 211)
        Me.lblNextFollowupDetails.Name = "lblNextFollowupDetails"
        Me.lblNextFollowupDetails.Size = New System.Drawing.Size(144, 16)
        Me.lblNextFollowupDetails.TabIndex = 64
        Me.lblNextFollowupDetails.Text = "Next Followup Details"
        '
        'txtNextFollowupRemarks
        '
        Me.txtNextFollowupRemarks.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNextFollowupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(704, 264)
        Me.txtNextFollowupRemarks.MaxLength = 255
        Me.txtNextFollowupRemarks.Multiline = True
        Me.txtNextFollowupRemarks.Name = "txtNextFollowupRemarks"
        Me.txtNextFollowupRemarks.ReadOnly = True
        Me.txtNextFollowupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFollowupRemarks.Size = New System.Drawing.Size(201, 65)
        Me.txtNextFollowupRemarks.TabIndex = 10
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupRemarks, "Next Followup Remarks")
        '
        'txtNextFollowupDate
        '
        Me.txtNextFollowupDate.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNextFollowupDate.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupDate.Location = New System.Drawing.Point(704, 235)
        Me.txtNextFollowupDate.MaxLength = 50
        Me.txtNextFollowupDate.Name = "txtNextFollowupDate"
        Me.txtNextFollowupDate.ReadOnly = True
        Me.txtNextFollowupDate.Size = New System.Drawing.Size(111, 23)
        Me.txtNextFollowupDate.TabIndex = 8
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupDate, "Next Followup Date")
        '
        'btnmnuFupDetails
        '
        Me.btnmnuFupDetails.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuFupDetails.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuFupDetails.ContextMenuStrip = Me.ContextMenuFollowupDetail
        Me.btnmnuFupDetails.FlatAppearance.BorderSize = 0
        Me.btnmnuFupDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuFupDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmnuFupDetails.Location = New System.Drawing.Point(547, 4)
        Me.btnmnuFupDetails.Name = "btnmnuFupDetails"
        Me.btnmnuFupDetails.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuFupDetails.TabIndex = 63
        Me.tooltipFollowup.SetToolTip(Me.btnmnuFupDetails, "Followup Details (Ctrl +)")
        Me.btnmnuFupDetails.UseVisualStyleBackColor = True
        '
        'ContextMenuFollowupDetail
        '
        Me.ContextMenuFollowupDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddFollowupDetail, Me.tsmEditFollowupDetail, Me.tsmDeleteFollowupDetail})
        Me.ContextMenuFollowupDetail.Name = "ContextMenuFollowupDetail"
        Me.ContextMenuFollowupDetail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuFollowupDetail.Size = New System.Drawing.Size(108, 70)
        '
        'tsmAddFollowupDetail
        '
        Me.tsmAddFollowupDetail.Name = "tsmAddFollowupDetail"
        Me.tsmAddFollowupDetail.Size = New System.Drawing.Size(107, 22)
        Me.tsmAddFollowupDetail.Text = "Add"
        '
        'tsmEditFollowupDetail
        '
        Me.tsmEditFollowupDetail.Name = "tsmEditFollowupDetail"
        Me.tsmEditFollowupDetail.Size = New System.Drawing.Size(107, 22)
        Me.tsmEditFollowupDetail.Text = "Edit"
        '
        'tsmDeleteFollowupDetail
        '
        Me.tsmDeleteFollowupDetail.Name = "tsmDeleteFollowupDetail"
        Me.tsmDeleteFollowupDetail.Size = New System.Drawing.Size(107, 22)
        Me.tsmDeleteFollowupDetail.Text = "Delete"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(605, 267)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Notes"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(603, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 16)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = " Date"
        '
        'grdFollowUp
        '
        Me.grdFollowUp.AllowUserToAddRows = False
        Me.grdFollowUp.AllowUserToDeleteRows = False
        Me.grdFollowUp.AllowUserToOrderColumns = True
        Me.grdFollowUp.AllowUserToResizeRows = False
        Me.grdFollowUp.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowUp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowUp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowUp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.grdFollowUp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowUp.ContextMenuStrip = Me.ContextMenuFollowupDetail
        Me.grdFollowUp.EnableHeadersVisualStyles = False
        Me.grdFollowUp.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdFollowUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdFollowUp.Location = New System.Drawing.Point(13, 31)
        Me.grdFollowUp.MultiSelect = False
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.ReadOnly = True
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdFollowUp.RowHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.grdFollowUp.RowHeadersVisible = False
        Me.grdFollowUp.RowHeadersWidth = 15
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowUp.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.grdFollowUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowUp.Size = New System.Drawing.Size(558, 133)
        Me.grdFollowUp.TabIndex = 32
        Me.grdFollowUp.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(257, 18)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Followup Details"
        '
        'chkShowNextDetail
        '
        Me.chkShowNextDetail.AutoSize = True
        Me.chkShowNextDetail.BackColor = System.Drawing.Color.Transparent
        Me.chkShowNextDetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowNextDetail.Location = New System.Drawing.Point(403, 8)
        Me.chkShowNextDetail.Name = "chkShowNextDetail"
        Me.chkShowNextDetail.Size = New System.Drawing.Size(134, 20)
        Me.chkShowNextDetail.TabIndex = 57
        Me.chkShowNextDetail.Text = "Show More Details"
        Me.tooltipFollowup.SetToolTip(Me.chkShowNextDetail, "Show More Details")
        Me.chkShowNextDetail.UseVisualStyleBackColor = False
        '
        'lblProEnquiryFor
        '
        Me.lblProEnquiryFor.AutoSize = True
        Me.lblProEnquiryFor.BackColor = System.Drawing.Color.Transparent
        Me.lblProEnquiryFor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProEnquiryFor.Location = New System.Drawing.Point(179, 190)
        Me.lblProEnquiryFor.Name = "lblProEnquiryFor"
        Me.lblProEnquiryFor.Size = New System.Drawing.Size(57, 16)
        Me.lblProEnquiryFor.TabIndex = 31
        Me.lblProEnquiryFor.Text = "Products"
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailId.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailId.Location = New System.Drawing.Point(602, 172)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(39, 16)
        Me.lblEmailId.TabIndex = 22
        Me.lblEmailId.Text = "Email"
        '
        'txtEnqName
        '
        Me.txtEnqName.BackColor = System.Drawing.Color.White
        Me.txtEnqName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqName.ForeColor = System.Drawing.Color.Black
        Me.txtEnqName.Location = New System.Drawing.Point(704, 31)
        Me.txtEnqName.MaxLength = 50
        Me.txtEnqName.Name = "txtEnqName"
        Me.txtEnqName.ReadOnly = True
        Me.txtEnqName.Size = New System.Drawing.Size(202, 23)
        Me.txtEnqName.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtEnqName, "Customer Name")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(602, 116)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 16)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Mobile No."
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(602, 87)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(68, 16)
        Me.lblTelephone.TabIndex = 21
        Me.lblTelephone.Text = "Telephone"
        '
        'lstProdEnquiry
        '
        Me.lstProdEnquiry.BackColor = System.Drawing.Color.White
        Me.lstProdEnquiry.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProdEnquiry.ForeColor = System.Drawing.Color.Black
        Me.lstProdEnquiry.FormattingEnabled = True
        Me.lstProdEnquiry.ItemHeight = 16
        Me.lstProdEnquiry.Location = New System.Drawing.Point(280, 183)
        Me.lstProdEnquiry.Name = "lstProdEnquiry"
        Me.lstProdEnquiry.ScrollAlwaysVisible = True
        Me.lstProdEnquiry.Size = New System.Drawing.Size(202, 84)
        Me.lstProdEnquiry.TabIndex = 7
        Me.tooltipFollowup.SetToolTip(Me.lstProdEnquiry, "Product Enquiry List")
        '
        'txtEnqContact
        '
        Me.txtEnqContact.BackColor = System.Drawing.Color.White
        Me.txtEnqContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqContact.ForeColor = System.Drawing.Color.Black
        Me.txtEnqContact.Location = New System.Drawing.Point(704, 59)
        Me.txtEnqContact.MaxLength = 50
        Me.txtEnqContact.Name = "txtEnqContact"
        Me.txtEnqContact.ReadOnly = True
        Me.txtEnqContact.Size = New System.Drawing.Size(202, 23)
        Me.txtEnqContact.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtEnqContact, "Contact Person")
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(602, 31)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(41, 16)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Name"
        '
        'txtEnqEmailid
        '
        Me.txtEnqEmailid.BackColor = System.Drawing.Color.White
        Me.txtEnqEmailid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqEmailid.ForeColor = System.Drawing.Color.Black
        Me.txtEnqEmailid.Location = New System.Drawing.Point(704, 170)
        Me.txtEnqEmailid.MaxLength = 50
        Me.txtEnqEmailid.Name = "txtEnqEmailid"
        Me.txtEnqEmailid.ReadOnly = True
        Me.txtEnqEmailid.Size = New System.Drawing.Size(202, 23)
        Me.txtEnqEmailid.TabIndex = 6
        Me.tooltipFollowup.SetToolTip(Me.txtEnqEmailid, "Email ID")
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(602, 145)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 16)
        Me.lblRegion.TabIndex = 62
        Me.lblRegion.Text = "Region"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(602, 59)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(94, 16)
        Me.lblContactPerson.TabIndex = 19
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(704, 114)
        Me.txtMobile.MaxLength = 50
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ReadOnly = True
        Me.txtMobile.Size = New System.Drawing.Size(202, 23)
        Me.txtMobile.TabIndex = 4
        Me.tooltipFollowup.SetToolTip(Me.txtMobile, "Mobile Number")
        '
        'txtRegion
        '
        Me.txtRegion.BackColor = System.Drawing.Color.White
        Me.txtRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegion.ForeColor = System.Drawing.Color.Black
        Me.txtRegion.Location = New System.Drawing.Point(704, 142)
        Me.txtRegion.MaxLength = 50
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(202, 23)
        Me.txtRegion.TabIndex = 5
        Me.tooltipFollowup.SetToolTip(Me.txtRegion, "Region")
        '
        'txtEnqTeleNo
        '
        Me.txtEnqTeleNo.BackColor = System.Drawing.Color.White
        Me.txtEnqTeleNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqTeleNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTeleNo.Location = New System.Drawing.Point(704, 87)
        Me.txtEnqTeleNo.MaxLength = 50
        Me.txtEnqTeleNo.Name = "txtEnqTeleNo"
        Me.txtEnqTeleNo.ReadOnly = True
        Me.txtEnqTeleNo.Size = New System.Drawing.Size(202, 23)
        Me.txtEnqTeleNo.TabIndex = 3
        Me.tooltipFollowup.SetToolTip(Me.txtEnqTeleNo, "Telephone")
        '
        'utpcTeam
        '
        Me.utpcTeam.AutoScroll = True
        Me.utpcTeam.Controls.Add(Me.btnTentClosureDate)
        Me.utpcTeam.Controls.Add(Me.btnEnquiryType)
        Me.utpcTeam.Controls.Add(Me.txtAssignedTo)
        Me.utpcTeam.Controls.Add(Me.lblAssignedTo)
        Me.utpcTeam.Controls.Add(Me.TxtTentClosureDate)
        Me.utpcTeam.Controls.Add(Me.lblTentClosureDate)
        Me.utpcTeam.Controls.Add(Me.txtEnqType)
        Me.utpcTeam.Controls.Add(Me.lblEnqType)
        Me.utpcTeam.Controls.Add(Me.txtEnqRegion)
        Me.utpcTeam.Controls.Add(Me.lblEnqRegion)
        Me.utpcTeam.Controls.Add(Me.picCustomer)
        Me.utpcTeam.Controls.Add(Me.btnPriority)
        Me.utpcTeam.Controls.Add(Me.btnEnqStage)
        Me.utpcTeam.Controls.Add(Me.txtEnqStage)
        Me.utpcTeam.Controls.Add(Me.lblLeadStage)
        Me.utpcTeam.Controls.Add(Me.txtAddress)
        Me.utpcTeam.Controls.Add(Me.lblEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.lblEnqDate)
        Me.utpcTeam.Controls.Add(Me.lblEnqTime)
        Me.utpcTeam.Controls.Add(Me.Label5)
        Me.utpcTeam.Controls.Add(Me.txtEnqTime)
        Me.utpcTeam.Controls.Add(Me.Label4)
        Me.utpcTeam.Controls.Add(Me.txtEnqDate)
        Me.utpcTeam.Controls.Add(Me.Label3)
        Me.utpcTeam.Controls.Add(Me.txtCustomerType)
        Me.utpcTeam.Controls.Add(Me.Label2)
        Me.utpcTeam.Controls.Add(Me.lblMobile)
        Me.utpcTeam.Controls.Add(Me.txtPriority)
        Me.utpcTeam.Controls.Add(Me.Label1)
        Me.utpcTeam.Controls.Add(Me.txtSource)
        Me.utpcTeam.Controls.Add(Me.lblWebsite)
        Me.utpcTeam.Controls.Add(Me.txtRemarks)
        Me.utpcTeam.Controls.Add(Me.lblCustType)
        Me.utpcTeam.Controls.Add(Me.txtAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.txtReferredBy)
        Me.utpcTeam.Controls.Add(Me.txtContactPerson)
        Me.utpcTeam.Controls.Add(Me.lblAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtTelNo)
        Me.utpcTeam.Controls.Add(Me.lblSource)
        Me.utpcTeam.Controls.Add(Me.txtMobileNo)
        Me.utpcTeam.Controls.Add(Me.lblPriority)
        Me.utpcTeam.Controls.Add(Me.txtEmailId)
        Me.utpcTeam.Controls.Add(Me.lblReferredby)
        Me.utpcTeam.Controls.Add(Me.txtWebsite)
        Me.utpcTeam.Controls.Add(Me.txtName)
        Me.utpcTeam.Controls.Add(Me.lblRemarks)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(956, 428)
        '
        'btnTentClosureDate
        '
        Me.btnTentClosureDate.BackgroundImage = My.Resources.Resources.bEdit2018
        Me.btnTentClosureDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTentClosureDate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnTentClosureDate.FlatAppearance.BorderSize = 0
        Me.btnTentClosureDate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnTentClosureDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTentClosureDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTentClosureDate.Location = New System.Drawing.Point(841, 166)
        Me.btnTentClosureDate.Name = "btnTentClosureDate"
        Me.btnTentClosureDate.Size = New System.Drawing.Size(16, 16)
        Me.btnTentClosureDate.TabIndex = 20
        Me.tooltipFollowup.SetToolTip(Me.btnTentClosureDate, "Add Tentative Closure Date")
        Me.btnTentClosureDate.UseVisualStyleBackColor = True
        '
        'btnEnquiryType
        '
        Me.btnEnquiryType.BackgroundImage = My.Resources.Resources.bEdit2018
        Me.btnEnquiryType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEnquiryType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnEnquiryType.FlatAppearance.BorderSize = 0
        Me.btnEnquiryType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnEnquiryType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnquiryType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnquiryType.Location = New System.Drawing.Point(840, 49)
        Me.btnEnquiryType.Name = "btnEnquiryType"
        Me.btnEnquiryType.Size = New System.Drawing.Size(16, 16)
        Me.btnEnquiryType.TabIndex = 13
        Me.tooltipFollowup.SetToolTip(Me.btnEnquiryType, "Add Lead Type")
        Me.btnEnquiryType.UseVisualStyleBackColor = True
        '
        'txtAssignedTo
        '
        Me.txtAssignedTo.BackColor = System.Drawing.Color.White
        Me.txtAssignedTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssignedTo.ForeColor = System.Drawing.Color.Black
        Me.txtAssignedTo.Location = New System.Drawing.Point(575, 320)
        Me.txtAssignedTo.Name = "txtAssignedTo"
        Me.txtAssignedTo.ReadOnly = True
        Me.txtAssignedTo.Size = New System.Drawing.Size(301, 23)
        Me.txtAssignedTo.TabIndex = 24
        Me.tooltipFollowup.SetToolTip(Me.txtAssignedTo, "Assigned To")
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.AutoSize = True
        Me.lblAssignedTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignedTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedTo.Location = New System.Drawing.Point(438, 324)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Size = New System.Drawing.Size(78, 16)
        Me.lblAssignedTo.TabIndex = 135
        Me.lblAssignedTo.Text = "Assigned To"
        '
        'TxtTentClosureDate
        '
        Me.TxtTentClosureDate.BackColor = System.Drawing.Color.White
        Me.TxtTentClosureDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTentClosureDate.ForeColor = System.Drawing.Color.Black
        Me.TxtTentClosureDate.Location = New System.Drawing.Point(575, 162)
        Me.TxtTentClosureDate.Name = "TxtTentClosureDate"
        Me.TxtTentClosureDate.ReadOnly = True
        Me.TxtTentClosureDate.Size = New System.Drawing.Size(254, 23)
        Me.TxtTentClosureDate.TabIndex = 19
        Me.tooltipFollowup.SetToolTip(Me.TxtTentClosureDate, "Tentative Closure Date")
        '
        'lblTentClosureDate
        '
        Me.lblTentClosureDate.AutoSize = True
        Me.lblTentClosureDate.BackColor = System.Drawing.Color.Transparent
        Me.lblTentClosureDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTentClosureDate.Location = New System.Drawing.Point(438, 166)
        Me.lblTentClosureDate.Name = "lblTentClosureDate"
        Me.lblTentClosureDate.Size = New System.Drawing.Size(108, 16)
        Me.lblTentClosureDate.TabIndex = 133
        Me.lblTentClosureDate.Text = "Tentative Closure"
        '
        'txtEnqType
        '
        Me.txtEnqType.BackColor = System.Drawing.Color.White
        Me.txtEnqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqType.ForeColor = System.Drawing.Color.Black
        Me.txtEnqType.Location = New System.Drawing.Point(575, 46)
        Me.txtEnqType.Name = "txtEnqType"
        Me.txtEnqType.ReadOnly = True
        Me.txtEnqType.Size = New System.Drawing.Size(254, 23)
        Me.txtEnqType.TabIndex = 12
        Me.tooltipFollowup.SetToolTip(Me.txtEnqType, "Lead Type")
        '
        'lblEnqType
        '
        Me.lblEnqType.AutoSize = True
        Me.lblEnqType.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqType.Location = New System.Drawing.Point(438, 50)
        Me.lblEnqType.Name = "lblEnqType"
        Me.lblEnqType.Size = New System.Drawing.Size(67, 16)
        Me.lblEnqType.TabIndex = 131
        Me.lblEnqType.Text = "Lead Type"
        '
        'txtEnqRegion
        '
        Me.txtEnqRegion.BackColor = System.Drawing.Color.White
        Me.txtEnqRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqRegion.ForeColor = System.Drawing.Color.Black
        Me.txtEnqRegion.Location = New System.Drawing.Point(103, 320)
        Me.txtEnqRegion.Name = "txtEnqRegion"
        Me.txtEnqRegion.ReadOnly = True
        Me.txtEnqRegion.Size = New System.Drawing.Size(301, 23)
        Me.txtEnqRegion.TabIndex = 10
        '
        'lblEnqRegion
        '
        Me.lblEnqRegion.AutoSize = True
        Me.lblEnqRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqRegion.Location = New System.Drawing.Point(7, 323)
        Me.lblEnqRegion.Name = "lblEnqRegion"
        Me.lblEnqRegion.Size = New System.Drawing.Size(47, 16)
        Me.lblEnqRegion.TabIndex = 129
        Me.lblEnqRegion.Text = "Region"
        '
        'picCustomer
        '
        Me.picCustomer.Image = My.Resources.Resources.Customer2018
        Me.picCustomer.Location = New System.Drawing.Point(79, 46)
        Me.picCustomer.Name = "picCustomer"
        Me.picCustomer.Size = New System.Drawing.Size(22, 22)
        Me.picCustomer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustomer.TabIndex = 127
        Me.picCustomer.TabStop = False
        Me.picCustomer.Visible = False
        '
        'btnPriority
        '
        Me.btnPriority.BackgroundImage = My.Resources.Resources.bEdit2018
        Me.btnPriority.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPriority.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnPriority.FlatAppearance.BorderSize = 0
        Me.btnPriority.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnPriority.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPriority.Location = New System.Drawing.Point(840, 109)
        Me.btnPriority.Name = "btnPriority"
        Me.btnPriority.Size = New System.Drawing.Size(16, 16)
        Me.btnPriority.TabIndex = 16
        Me.tooltipFollowup.SetToolTip(Me.btnPriority, "Add Priority")
        Me.btnPriority.UseVisualStyleBackColor = True
        '
        'btnEnqStage
        '
        Me.btnEnqStage.BackgroundImage = My.Resources.Resources.bEdit2018
        Me.btnEnqStage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEnqStage.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnEnqStage.FlatAppearance.BorderSize = 0
        Me.btnEnqStage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnEnqStage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnqStage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnqStage.Location = New System.Drawing.Point(841, 135)
        Me.btnEnqStage.Name = "btnEnqStage"
        Me.btnEnqStage.Size = New System.Drawing.Size(16, 16)
        Me.btnEnqStage.TabIndex = 18
        Me.tooltipFollowup.SetToolTip(Me.btnEnqStage, "Add Stage")
        Me.btnEnqStage.UseVisualStyleBackColor = True
        '
        'txtEnqStage
        '
        Me.txtEnqStage.BackColor = System.Drawing.Color.White
        Me.txtEnqStage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqStage.ForeColor = System.Drawing.Color.Black
        Me.txtEnqStage.Location = New System.Drawing.Point(575, 133)
        Me.txtEnqStage.Name = "txtEnqStage"
        Me.txtEnqStage.ReadOnly = True
        Me.txtEnqStage.Size = New System.Drawing.Size(254, 23)
        Me.txtEnqStage.TabIndex = 17
        Me.tooltipFollowup.SetToolTip(Me.txtEnqStage, "Lead Stage")
        '
        'lblLeadStage
        '
        Me.lblLeadStage.AutoSize = True
        Me.lblLeadStage.BackColor = System.Drawing.Color.Transparent
        Me.lblLeadStage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeadStage.Location = New System.Drawing.Point(438, 136)
        Me.lblLeadStage.Name = "lblLeadStage"
        Me.lblLeadStage.Size = New System.Drawing.Size(41, 16)
        Me.lblLeadStage.TabIndex = 66
        Me.lblLeadStage.Text = "Stage"
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(103, 103)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(301, 67)
        Me.txtAddress.TabIndex = 4
        Me.tooltipFollowup.SetToolTip(Me.txtAddress, "Address")
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(7, 16)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(54, 16)
        Me.lblEnquiryNo.TabIndex = 24
        Me.lblEnquiryNo.Text = "Lead No"
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(255, 16)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(34, 16)
        Me.lblEnqDate.TabIndex = 25
        Me.lblEnqDate.Text = "Date"
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(439, 17)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(37, 16)
        Me.lblEnqTime.TabIndex = 26
        Me.lblEnqTime.Text = "Time"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Name"
        '
        'txtEnqTime
        '
        Me.txtEnqTime.BackColor = System.Drawing.Color.White
        Me.txtEnqTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqTime.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTime.Location = New System.Drawing.Point(575, 15)
        Me.txtEnqTime.Name = "txtEnqTime"
        Me.txtEnqTime.ReadOnly = True
        Me.txtEnqTime.Size = New System.Drawing.Size(109, 23)
        Me.txtEnqTime.TabIndex = 11
        Me.tooltipFollowup.SetToolTip(Me.txtEnqTime, "Lead Time")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Contact Person"
        '
        'txtEnqDate
        '
        Me.txtEnqDate.BackColor = System.Drawing.Color.White
        Me.txtEnqDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqDate.ForeColor = System.Drawing.Color.Black
        Me.txtEnqDate.Location = New System.Drawing.Point(295, 13)
        Me.txtEnqDate.Name = "txtEnqDate"
        Me.txtEnqDate.ReadOnly = True
        Me.txtEnqDate.Size = New System.Drawing.Size(109, 23)
        Me.txtEnqDate.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtEnqDate, "Lead Date")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Address"
        '
        'txtCustomerType
        '
        Me.txtCustomerType.BackColor = System.Drawing.Color.White
        Me.txtCustomerType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerType.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerType.Location = New System.Drawing.Point(103, 291)
        Me.txtCustomerType.Name = "txtCustomerType"
        Me.txtCustomerType.ReadOnly = True
        Me.txtCustomerType.Size = New System.Drawing.Size(301, 23)
        Me.txtCustomerType.TabIndex = 9
        Me.tooltipFollowup.SetToolTip(Me.txtCustomerType, "Customer Type")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Telephone No."
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(7, 206)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(68, 16)
        Me.lblMobile.TabIndex = 31
        Me.lblMobile.Text = "Mobile No."
        '
        'txtPriority
        '
        Me.txtPriority.BackColor = System.Drawing.Color.White
        Me.txtPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriority.ForeColor = System.Drawing.Color.Black
        Me.txtPriority.Location = New System.Drawing.Point(575, 104)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.ReadOnly = True
        Me.txtPriority.Size = New System.Drawing.Size(254, 23)
        Me.txtPriority.TabIndex = 15
        Me.tooltipFollowup.SetToolTip(Me.txtPriority, "Lead Priority")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Email"
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.ForeColor = System.Drawing.Color.Black
        Me.txtSource.Location = New System.Drawing.Point(575, 75)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(301, 23)
        Me.txtSource.TabIndex = 14
        Me.tooltipFollowup.SetToolTip(Me.txtSource, "Source of Lead")
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(7, 262)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(54, 16)
        Me.lblWebsite.TabIndex = 33
        Me.lblWebsite.Text = "Website"
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(575, 220)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(301, 65)
        Me.txtRemarks.TabIndex = 22
        Me.tooltipFollowup.SetToolTip(Me.txtRemarks, "Lead Remarks")
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(7, 294)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(95, 16)
        Me.lblCustType.TabIndex = 34
        Me.lblCustType.Text = "Customer Type"
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.BackColor = System.Drawing.Color.White
        Me.txtAttendedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttendedBy.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedBy.Location = New System.Drawing.Point(575, 291)
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.ReadOnly = True
        Me.txtAttendedBy.Size = New System.Drawing.Size(301, 23)
        Me.txtAttendedBy.TabIndex = 23
        Me.tooltipFollowup.SetToolTip(Me.txtAttendedBy, "Attended By")
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.BackColor = System.Drawing.Color.White
        Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnquiryNo.Location = New System.Drawing.Point(103, 13)
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.ReadOnly = True
        Me.txtEnquiryNo.Size = New System.Drawing.Size(103, 23)
        Me.txtEnquiryNo.TabIndex = 0
        Me.tooltipFollowup.SetToolTip(Me.txtEnquiryNo, "Lead Number")
        '
        'txtReferredBy
        '
        Me.txtReferredBy.BackColor = System.Drawing.Color.White
        Me.txtReferredBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferredBy.ForeColor = System.Drawing.Color.Black
        Me.txtReferredBy.Location = New System.Drawing.Point(575, 191)
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.ReadOnly = True
        Me.txtReferredBy.Size = New System.Drawing.Size(301, 23)
        Me.txtReferredBy.TabIndex = 21
        Me.tooltipFollowup.SetToolTip(Me.txtReferredBy, "Referred By")
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(103, 75)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.ReadOnly = True
        Me.txtContactPerson.Size = New System.Drawing.Size(301, 23)
        Me.txtContactPerson.TabIndex = 3
        Me.tooltipFollowup.SetToolTip(Me.txtContactPerson, "Contact Person")
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(438, 295)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(76, 16)
        Me.lblAttendedBy.TabIndex = 48
        Me.lblAttendedBy.Text = "Attended By"
        '
        'txtTelNo
        '
        Me.txtTelNo.BackColor = System.Drawing.Color.White
        Me.txtTelNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(103, 175)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ReadOnly = True
        Me.txtTelNo.Size = New System.Drawing.Size(301, 23)
        Me.txtTelNo.TabIndex = 5
        Me.tooltipFollowup.SetToolTip(Me.txtTelNo, "Telephone")
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(438, 79)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(48, 16)
        Me.lblSource.TabIndex = 47
        Me.lblSource.Text = "Source"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.Color.White
        Me.txtMobileNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.Location = New System.Drawing.Point(103, 203)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(301, 23)
        Me.txtMobileNo.TabIndex = 6
        Me.tooltipFollowup.SetToolTip(Me.txtMobileNo, "Mobile Number")
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(438, 107)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(48, 16)
        Me.lblPriority.TabIndex = 49
        Me.lblPriority.Text = "Priority"
        '
        'txtEmailId
        '
        Me.txtEmailId.BackColor = System.Drawing.Color.White
        Me.txtEmailId.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailId.ForeColor = System.Drawing.Color.Black
        Me.txtEmailId.Location = New System.Drawing.Point(103, 232)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.ReadOnly = True
        Me.txtEmailId.Size = New System.Drawing.Size(301, 23)
        Me.txtEmailId.TabIndex = 7
        Me.tooltipFollowup.SetToolTip(Me.txtEmailId, "Email ID")
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.BackColor = System.Drawing.Color.Transparent
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(438, 195)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(75, 16)
        Me.lblReferredby.TabIndex = 51
        Me.lblReferredby.Text = "Referred By"
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(103, 261)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(301, 23)
        Me.txtWebsite.TabIndex = 8
        Me.tooltipFollowup.SetToolTip(Me.txtWebsite, "Website")
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(103, 46)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(301, 23)
        Me.txtName.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtName, "Name")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(438, 228)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblRemarks.TabIndex = 53
        Me.lblRemarks.Text = "Notes"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.AutoScroll = True
        Me.UltraTabPageControl6.Controls.Add(Me.grdContact)
        Me.UltraTabPageControl6.Controls.Add(Me.lblContactDetails)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(956, 428)
        '
        'grdContact
        '
        Me.grdContact.AllowUserToAddRows = False
        Me.grdContact.AllowUserToDeleteRows = False
        Me.grdContact.AllowUserToOrderColumns = True
        Me.grdContact.AllowUserToResizeRows = False
        Me.grdContact.BackgroundColor = System.Drawing.Color.White
        Me.grdContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdContact.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdContact.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdContact.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.grdContact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdContact.EnableHeadersVisualStyles = False
        Me.grdContact.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdContact.Location = New System.Drawing.Point(13, 32)
        Me.grdContact.MultiSelect = False
        Me.grdContact.Name = "grdContact"
        Me.grdContact.ReadOnly = True
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdContact.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.grdContact.RowHeadersVisible = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.Black
        Me.grdContact.RowsDefaultCellStyle = DataGridViewCellStyle46
        Me.grdContact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContact.Size = New System.Drawing.Size(772, 277)
        Me.grdContact.TabIndex = 67
        Me.grdContact.TabStop = False
        '
        'lblContactDetails
        '
        Me.lblContactDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblContactDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactDetails.Location = New System.Drawing.Point(13, 9)
        Me.lblContactDetails.Name = "lblContactDetails"
        Me.lblContactDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblContactDetails.TabIndex = 66
        Me.lblContactDetails.Text = "Contact Details"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.AutoScroll = True
        Me.UltraTabPageControl5.Controls.Add(Me.txtAmount)
        Me.UltraTabPageControl5.Controls.Add(Me.grdProductDetails)
        Me.UltraTabPageControl5.Controls.Add(Me.Label19)
        Me.UltraTabPageControl5.Controls.Add(Me.Label20)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(956, 428)
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(681, 315)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(104, 23)
        Me.txtAmount.TabIndex = 66
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tooltipFollowup.SetToolTip(Me.txtAmount, "Amount Total")
        '
        'grdProductDetails
        '
        Me.grdProductDetails.AllowUserToAddRows = False
        Me.grdProductDetails.AllowUserToDeleteRows = False
        Me.grdProductDetails.AllowUserToOrderColumns = True
        Me.grdProductDetails.AllowUserToResizeRows = False
        Me.grdProductDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProductDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProductDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.grdProductDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProductDetails.EnableHeadersVisualStyles = False
        Me.grdProductDetails.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdProductDetails.Location = New System.Drawing.Point(13, 32)
        Me.grdProductDetails.MultiSelect = False
        Me.grdProductDetails.Name = "grdProductDetails"
        Me.grdProductDetails.ReadOnly = True
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProductDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.grdProductDetails.RowHeadersVisible = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetails.RowsDefaultCellStyle = DataGridViewCellStyle49
        Me.grdProductDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetails.Size = New System.Drawing.Size(772, 277)
        Me.grdProductDetails.TabIndex = 65
        Me.grdProductDetails.TabStop = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(13, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(343, 18)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Product Details"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(638, 318)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 16)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Total"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.btnmnuFupAttachment)
        Me.UltraTabPageControl1.Controls.Add(Me.grdAttachment)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAttDetails)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(956, 428)
        '
        'btnmnuFupAttachment
        '
        Me.btnmnuFupAttachment.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuFupAttachment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuFupAttachment.ContextMenuStrip = Me.ContextMenuAttachment
        Me.btnmnuFupAttachment.FlatAppearance.BorderSize = 0
        Me.btnmnuFupAttachment.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnmnuFupAttachment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuFupAttachment.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmnuFupAttachment.Location = New System.Drawing.Point(760, 5)
        Me.btnmnuFupAttachment.Name = "btnmnuFupAttachment"
        Me.btnmnuFupAttachment.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuFupAttachment.TabIndex = 71
        Me.tooltipFollowup.SetToolTip(Me.btnmnuFupAttachment, "Attachment (Ctrl +)")
        Me.btnmnuFupAttachment.UseVisualStyleBackColor = True
        '
        'ContextMenuAttachment
        '
        Me.ContextMenuAttachment.BackColor = System.Drawing.Color.White
        Me.ContextMenuAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewAttachFile, Me.tsmAddAttachFile, Me.tsmDeleteAttachFile})
        Me.ContextMenuAttachment.Name = "ContextMenuAttachment"
        Me.ContextMenuAttachment.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuAttachment.Size = New System.Drawing.Size(111, 70)
        '
        'tsmViewAttachFile
        '
        Me.tsmViewAttachFile.BackColor = System.Drawing.Color.White
        Me.tsmViewAttachFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmViewAttachFile.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmViewAttachFile.ForeColor = System.Drawing.Color.Black
        Me.tsmViewAttachFile.Name = "tsmViewAttachFile"
        Me.tsmViewAttachFile.Size = New System.Drawing.Size(110, 22)
        Me.tsmViewAttachFile.Text = "View"
        Me.tsmViewAttachFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmAddAttachFile
        '
        Me.tsmAddAttachFile.BackColor = System.Drawing.Color.White
        Me.tsmAddAttachFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmAddAttachFile.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmAddAttachFile.ForeColor = System.Drawing.Color.Black
        Me.tsmAddAttachFile.Name = "tsmAddAttachFile"
        Me.tsmAddAttachFile.Size = New System.Drawing.Size(110, 22)
        Me.tsmAddAttachFile.Text = "Add"
        Me.tsmAddAttachFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmDeleteAttachFile
        '
        Me.tsmDeleteAttachFile.BackColor = System.Drawing.Color.White
        Me.tsmDeleteAttachFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmDeleteAttachFile.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmDeleteAttachFile.ForeColor = System.Drawing.Color.Black
        Me.tsmDeleteAttachFile.Name = "tsmDeleteAttachFile"
        Me.tsmDeleteAttachFile.Size = New System.Drawing.Size(110, 22)
        Me.tsmDeleteAttachFile.Text = "Delete"
        Me.tsmDeleteAttachFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToResizeRows = False
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.ContextMenuStrip = Me.ContextMenuAttachment
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdAttachment.Location = New System.Drawing.Point(13, 32)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAttachment.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(772, 277)
        Me.grdAttachment.TabIndex = 0
        Me.grdAttachment.TabStop = False
        '
        'lblAttDetails
        '
        Me.lblAttDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAttDetails.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblAttDetails.Location = New System.Drawing.Point(13, 9)
        Me.lblAttDetails.Name = "lblAttDetails"
        Me.lblAttDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblAttDetails.TabIndex = 70
        Me.lblAttDetails.Text = "Attachment Details"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.grdFollowupLink)
        Me.UltraTabPageControl2.Controls.Add(Me.Label40)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(956, 428)
        '
        'grdFollowupLink
        '
        Me.grdFollowupLink.AllowUserToAddRows = False
        Me.grdFollowupLink.AllowUserToDeleteRows = False
        Me.grdFollowupLink.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdFollowupLink.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowupLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowupLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowupLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowupLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFollowupLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowupLink.ContextMenuStrip = Me.ContextMenuLink
        Me.grdFollowupLink.EnableHeadersVisualStyles = False
        Me.grdFollowupLink.GridColor = System.Drawing.Color.Gray
        Me.grdFollowupLink.Location = New System.Drawing.Point(17, 29)
        Me.grdFollowupLink.MultiSelect = False
        Me.grdFollowupLink.Name = "grdFollowupLink"
        Me.grdFollowupLink.ReadOnly = True
        Me.grdFollowupLink.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdFollowupLink.RowTemplate.Height = 18
        Me.grdFollowupLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowupLink.Size = New System.Drawing.Size(620, 234)
        Me.grdFollowupLink.TabIndex = 1
        '
        'ContextMenuLink
        '
        Me.ContextMenuLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewLinkFile, Me.tsmAddLinkFile, Me.tsmDeleteLinkFile})
        Me.ContextMenuLink.Name = "ContextMenuLink"
        Me.ContextMenuLink.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuLink.Size = New System.Drawing.Size(129, 70)
        '
        'tsmViewLinkFile
        '
        Me.tsmViewLinkFile.Name = "tsmViewLinkFile"
        Me.tsmViewLinkFile.Size = New System.Drawing.Size(128, 22)
        Me.tsmViewLinkFile.Text = "View File"
        '
        'tsmAddLinkFile
        '
        Me.tsmAddLinkFile.Name = "tsmAddLinkFile"
        Me.tsmAddLinkFile.Size = New System.Drawing.Size(128, 22)
        Me.tsmAddLinkFile.Text = "Add File"
        '
        'tsmDeleteLinkFile
        '
        Me.tsmDeleteLinkFile.Name = "tsmDeleteLinkFile"
        Me.tsmDeleteLinkFile.Size = New System.Drawing.Size(128, 22)
        Me.tsmDeleteLinkFile.Text = "Delete File"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(16, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(343, 18)
        Me.Label40.TabIndex = 71
        Me.Label40.Text = "Link Details"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.btnmnuCmsAttachemntS)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTP)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(956, 428)
        '
        'btnmnuCmsAttachemntS
        '
        Me.btnmnuCmsAttachemntS.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuCmsAttachemntS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuCmsAttachemntS.ContextMenuStrip = Me.cmsFTP
        Me.btnmnuCmsAttachemntS.FlatAppearance.BorderSize = 0
        Me.btnmnuCmsAttachemntS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnmnuCmsAttachemntS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuCmsAttachemntS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmnuCmsAttachemntS.Location = New System.Drawing.Point(760, 5)
        Me.btnmnuCmsAttachemntS.Name = "btnmnuCmsAttachemntS"
        Me.btnmnuCmsAttachemntS.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuCmsAttachemntS.TabIndex = 82
        Me.tooltipFollowup.SetToolTip(Me.btnmnuCmsAttachemntS, "AttachmentS (Ctrl +)")
        Me.btnmnuCmsAttachemntS.UseVisualStyleBackColor = True
        '
        'cmsFTP
        '
        Me.cmsFTP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewFile, Me.tsmiAddFile, Me.tsmiDeleteFile})
        Me.cmsFTP.Name = "cmsFTP"
        Me.cmsFTP.Size = New System.Drawing.Size(108, 70)
        '
        'tsmiViewFile
        '
        Me.tsmiViewFile.Name = "tsmiViewFile"
        Me.tsmiViewFile.Size = New System.Drawing.Size(107, 22)
        Me.tsmiViewFile.Text = "View"
        '
        'tsmiAddFile
        '
        Me.tsmiAddFile.Name = "tsmiAddFile"
        Me.tsmiAddFile.Size = New System.Drawing.Size(107, 22)
        Me.tsmiAddFile.Text = "Add"
        '
        'tsmiDeleteFile
        '
        Me.tsmiDeleteFile.Name = "tsmiDeleteFile"
        Me.tsmiDeleteFile.Size = New System.Drawing.Size(107, 22)
        Me.tsmiDeleteFile.Text = "Delete"
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.ContextMenuStrip = Me.cmsFTP
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdFTP.Location = New System.Drawing.Point(13, 32)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(772, 277)
        Me.grdFTP.TabIndex = 81
        Me.grdFTP.TabStop = False
        '
        'lblFTP
        '
        Me.lblFTP.BackColor = System.Drawing.Color.Transparent
        Me.lblFTP.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTP.Location = New System.Drawing.Point(13, 9)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Size = New System.Drawing.Size(343, 18)
        Me.lblFTP.TabIndex = 80
        Me.lblFTP.Text = "Attachment (S) Details"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.btnmnuQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.lblQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.grdQuotation)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(956, 428)
        '
        'btnmnuQuotation
        '
        Me.btnmnuQuotation.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuQuotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuQuotation.ContextMenuStrip = Me.cmsQuotation
        Me.btnmnuQuotation.FlatAppearance.BorderSize = 0
        Me.btnmnuQuotation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnmnuQuotation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuQuotation.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btnmnuQuotation.Location = New System.Drawing.Point(760, 5)
        Me.btnmnuQuotation.Name = "btnmnuQuotation"
        Me.btnmnuQuotation.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuQuotation.TabIndex = 91
        Me.tooltipFollowup.SetToolTip(Me.btnmnuQuotation, "Quotation (Ctrl +)")
        Me.btnmnuQuotation.UseVisualStyleBackColor = True
        '
        'cmsQuotation
        '
        Me.cmsQuotation.BackColor = System.Drawing.Color.White
        Me.cmsQuotation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmQuoView, Me.tsmQuoAdd, Me.tsmQuoRefresh})
        Me.cmsQuotation.Name = "cmsQuotation"
        Me.cmsQuotation.Size = New System.Drawing.Size(116, 70)
        '
        'tsmQuoView
        '
        Me.tsmQuoView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmQuoView.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmQuoView.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmQuoView.Name = "tsmQuoView"
        Me.tsmQuoView.Size = New System.Drawing.Size(115, 22)
        Me.tsmQuoView.Text = "View"
        Me.tsmQuoView.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmQuoAdd
        '
        Me.tsmQuoAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmQuoAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmQuoAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmQuoAdd.Name = "tsmQuoAdd"
        Me.tsmQuoAdd.Size = New System.Drawing.Size(115, 22)
        Me.tsmQuoAdd.Text = "Add"
        Me.tsmQuoAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmQuoRefresh
        '
        Me.tsmQuoRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmQuoRefresh.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmQuoRefresh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmQuoRefresh.Name = "tsmQuoRefresh"
        Me.tsmQuoRefresh.Size = New System.Drawing.Size(115, 22)
        Me.tsmQuoRefresh.Text = "Refresh"
        Me.tsmQuoRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuotation
        '
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotation.Location = New System.Drawing.Point(13, 9)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(359, 18)
        Me.lblQuotation.TabIndex = 90
        Me.lblQuotation.Text = "Quotation Details"
        '
        'grdQuotation
        '
        Me.grdQuotation.AllowUserToAddRows = False
        Me.grdQuotation.AllowUserToDeleteRows = False
        Me.grdQuotation.AllowUserToOrderColumns = True
        Me.grdQuotation.AllowUserToResizeRows = False
        Me.grdQuotation.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdQuotation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotation.EnableHeadersVisualStyles = False
        Me.grdQuotation.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdQuotation.Location = New System.Drawing.Point(13, 32)
        Me.grdQuotation.MultiSelect = False
        Me.grdQuotation.Name = "grdQuotation"
        Me.grdQuotation.ReadOnly = True
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdQuotation.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdQuotation.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdQuotation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotation.Size = New System.Drawing.Size(772, 277)
        Me.grdQuotation.TabIndex = 89
        '
        'dtpClosureDate1
        '
        Me.dtpClosureDate1.Checked = False
        Me.dtpClosureDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpClosureDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpClosureDate1.Location = New System.Drawing.Point(628, 713)
        Me.dtpClosureDate1.Name = "dtpClosureDate1"
        Me.dtpClosureDate1.ShowCheckBox = True
        Me.dtpClosureDate1.Size = New System.Drawing.Size(88, 21)
        Me.dtpClosureDate1.TabIndex = 64
        Me.tooltipFollowup.SetToolTip(Me.dtpClosureDate1, "Tentative Closure Date")
        Me.dtpClosureDate1.Visible = False
        '
        'lblClosureDate
        '
        Me.lblClosureDate.AutoSize = True
        Me.lblClosureDate.BackColor = System.Drawing.Color.Transparent
        Me.lblClosureDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosureDate.Location = New System.Drawing.Point(524, 717)
        Me.lblClosureDate.Name = "lblClosureDate"
        Me.lblClosureDate.Size = New System.Drawing.Size(82, 13)
        Me.lblClosureDate.TabIndex = 63
        Me.lblClosureDate.Text = "T. Closure Date"
        Me.lblClosureDate.Visible = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFollowupAdd, Me.tsbView, Me.btnRefreshFUP, Me.tsbFilter, Me.btnShowSearch, Me.btnNew, Me.btnClose, Me.btnFollowUpEdit, Me.btnFollowUpDelete, Me.tsdbOptions, Me.tspIcon, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 22
        '
        'btnFollowupAdd
        '
        Me.btnFollowupAdd.Image = My.Resources.Resources.Fup_Add_2018_b
        Me.btnFollowupAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFollowupAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFollowupAdd.Name = "btnFollowupAdd"
        Me.btnFollowupAdd.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnFollowupAdd.Size = New System.Drawing.Size(80, 42)
        Me.btnFollowupAdd.Text = "FollowUp"
        Me.btnFollowupAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFollowupAdd.ToolTipText = "Add (Ctrl N)"
        '
        'tsbView
        '
        Me.tsbView.Image = My.Resources.Resources.View2022
        Me.tsbView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbView.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbView.Name = "tsbView"
        Me.tsbView.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbView.Size = New System.Drawing.Size(58, 40)
        Me.tsbView.Text = "View"
        Me.tsbView.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbView.ToolTipText = "View"
        '
        'btnRefreshFUP
        '
        Me.btnRefreshFUP.Image = My.Resources.Resources.Refesh2018
        Me.btnRefreshFUP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshFUP.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnRefreshFUP.Name = "btnRefreshFUP"
        Me.btnRefreshFUP.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnRefreshFUP.Size = New System.Drawing.Size(72, 40)
        Me.btnRefreshFUP.Text = "Refresh"
        Me.btnRefreshFUP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRefreshFUP.ToolTipText = "Refresh (Ctrl R)"
        '
        'tsbFilter
        '
        Me.tsbFilter.DropDown = Me.cmsDateFilter
        Me.tsbFilter.ForeColor = System.Drawing.Color.Black
        Me.tsbFilter.Image = My.Resources.Resources.Calendar_2018
        Me.tsbFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFilter.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFilter.Name = "tsbFilter"
        Me.tsbFilter.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFilter.ShowDropDownArrow = False
        Me.tsbFilter.Size = New System.Drawing.Size(87, 40)
        Me.tsbFilter.Text = "Date Filter"
        Me.tsbFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFilter.ToolTipText = "Date Filter (Ctrl D)"
        '
        'cmsDateFilter
        '
        Me.cmsDateFilter.BackColor = System.Drawing.Color.White
        Me.cmsDateFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiYesterday, Me.tsmiToday, Me.tsmiTomorrow, Me.tsmiUnattanded, Me.tsmiCustom})
        Me.cmsDateFilter.Name = "cmsShowFupDetails"
        Me.cmsDateFilter.OwnerItem = Me.tsbFilter
        Me.cmsDateFilter.Size = New System.Drawing.Size(141, 114)
        '
        'tsmiYesterday
        '
        Me.tsmiYesterday.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiYesterday.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiYesterday.Name = "tsmiYesterday"
        Me.tsmiYesterday.Size = New System.Drawing.Size(140, 22)
        Me.tsmiYesterday.Text = "Yesterday"
        '
        'tsmiToday
        '
        Me.tsmiToday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiToday.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiToday.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiToday.Name = "tsmiToday"
        Me.tsmiToday.Size = New System.Drawing.Size(140, 22)
        Me.tsmiToday.Text = "Today"
        Me.tsmiToday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiTomorrow
        '
        Me.tsmiTomorrow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiTomorrow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTomorrow.Name = "tsmiTomorrow"
        Me.tsmiTomorrow.Size = New System.Drawing.Size(140, 22)
        Me.tsmiTomorrow.Text = "Tomorrow"
        '
        'tsmiUnattanded
        '
        Me.tsmiUnattanded.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiUnattanded.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiUnattanded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiUnattanded.Name = "tsmiUnattanded"
        Me.tsmiUnattanded.Size = New System.Drawing.Size(140, 22)
        Me.tsmiUnattanded.Text = "Unattended"
        Me.tsmiUnattanded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCustom
        '
        Me.tsmiCustom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiCustom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCustom.Name = "tsmiCustom"
        Me.tsmiCustom.Size = New System.Drawing.Size(140, 22)
        Me.tsmiCustom.Text = "Custom"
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
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.F_Clear
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(57, 42)
        Me.btnNew.Text = "Clear"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.Visible = False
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
        'btnFollowUpEdit
        '
        Me.btnFollowUpEdit.Image = My.Resources.Resources.Fup_Edit_2018_b
        Me.btnFollowUpEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFollowUpEdit.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnFollowUpEdit.Name = "btnFollowUpEdit"
        Me.btnFollowUpEdit.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnFollowUpEdit.Size = New System.Drawing.Size(52, 40)
        Me.btnFollowUpEdit.Text = "Edit"
        Me.btnFollowUpEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFollowUpEdit.ToolTipText = "Edit (Ctrl E)"
        Me.btnFollowUpEdit.Visible = False
        '
        'btnFollowUpDelete
        '
        Me.btnFollowUpDelete.Image = My.Resources.Resources.Fup_Delete_2018_b
        Me.btnFollowUpDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFollowUpDelete.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnFollowUpDelete.Name = "btnFollowUpDelete"
        Me.btnFollowUpDelete.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnFollowUpDelete.Size = New System.Drawing.Size(67, 40)
        Me.btnFollowUpDelete.Text = "Delete"
        Me.btnFollowUpDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnFollowUpDelete.Visible = False
        '
        'tsdbOptions
        '
        Me.tsdbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiChangeEnquiryType, Me.tsmiChangeTentativeClosureDate, Me.tsmiAddFollowUpDetails, Me.tsmiAddAttachment})
        Me.tsdbOptions.Image = My.Resources.Resources.options2018
        Me.tsdbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdbOptions.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsdbOptions.Name = "tsdbOptions"
        Me.tsdbOptions.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsdbOptions.ShowDropDownArrow = False
        Me.tsdbOptions.Size = New System.Drawing.Size(73, 40)
        Me.tsdbOptions.Text = "Options"
        Me.tsdbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiChangeEnquiryType
        '
        Me.tsmiChangeEnquiryType.BackColor = System.Drawing.Color.White
        Me.tsmiChangeEnquiryType.Name = "tsmiChangeEnquiryType"
        Me.tsmiChangeEnquiryType.Size = New System.Drawing.Size(245, 22)
        Me.tsmiChangeEnquiryType.Text = "Change Lead Type"
        '
        'tsmiChangeTentativeClosureDate
        '
        Me.tsmiChangeTentativeClosureDate.BackColor = System.Drawing.Color.White
        Me.tsmiChangeTentativeClosureDate.Name = "tsmiChangeTentativeClosureDate"
        Me.tsmiChangeTentativeClosureDate.Size = New System.Drawing.Size(245, 22)
        Me.tsmiChangeTentativeClosureDate.Text = "Change Tentative Closure Date"
        '
        'tsmiAddFollowUpDetails
        '
        Me.tsmiAddFollowUpDetails.BackColor = System.Drawing.Color.White
        Me.tsmiAddFollowUpDetails.Name = "tsmiAddFollowUpDetails"
        Me.tsmiAddFollowUpDetails.Size = New System.Drawing.Size(245, 22)
        Me.tsmiAddFollowUpDetails.Text = "Add Follow Up Details"
        '
        'tsmiAddAttachment
        '
        Me.tsmiAddAttachment.BackColor = System.Drawing.Color.White
        Me.tsmiAddAttachment.Name = "tsmiAddAttachment"
        Me.tsmiAddAttachment.Size = New System.Drawing.Size(245, 22)
        Me.tsmiAddAttachment.Text = "Add Attachment"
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
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(70, 40)
        Me.tsptitle.Text = "Followup"
        '
        'ErrFollowUp
        '
        Me.ErrFollowUp.ContainerControl = Me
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.ContextMenuStrip = Me.cmsShowFupDetails
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdEnquiry.Location = New System.Drawing.Point(33, 77)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        Me.grdEnquiry.RowHeadersVisible = False
        Me.grdEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.grdEnquiry.RowTemplate.Height = 20
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(958, 657)
        Me.grdEnquiry.TabIndex = 26
        Me.grdEnquiry.TabStop = False
        '
        'cmsShowFupDetails
        '
        Me.cmsShowFupDetails.BackColor = System.Drawing.Color.White
        Me.cmsShowFupDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddFollowup, Me.tsmiMoreDetails})
        Me.cmsShowFupDetails.Name = "cmsShowFupDetails"
        Me.cmsShowFupDetails.Size = New System.Drawing.Size(150, 48)
        '
        'tsmiAddFollowup
        '
        Me.tsmiAddFollowup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiAddFollowup.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiAddFollowup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiAddFollowup.Name = "tsmiAddFollowup"
        Me.tsmiAddFollowup.Size = New System.Drawing.Size(149, 22)
        Me.tsmiAddFollowup.Text = "Add FollowUp"
        Me.tsmiAddFollowup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiMoreDetails
        '
        Me.tsmiMoreDetails.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiMoreDetails.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiMoreDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiMoreDetails.Name = "tsmiMoreDetails"
        Me.tsmiMoreDetails.Size = New System.Drawing.Size(149, 22)
        Me.tsmiMoreDetails.Text = "More Details"
        Me.tsmiMoreDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'contextFollowupMenu
        '
        Me.contextFollowupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeEnquiryTypeToolStripMenuItem, Me.ChangeClosureTypeToolStripMenuItem, Me.AddFollowupDetailsToolStripMenuItem, Me.AddAttachmentToolStripMenuItem, Me.AddLinkToolStripMenuItem, Me.tsmAddFTPFile_contextmenu})
        Me.contextFollowupMenu.Name = "contextFollowupMenu"
        Me.contextFollowupMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.contextFollowupMenu.Size = New System.Drawing.Size(236, 136)
        Me.contextFollowupMenu.Text = "Follow Up Menu"
        '
        'ChangeEnquiryTypeToolStripMenuItem
        '
        Me.ChangeEnquiryTypeToolStripMenuItem.Name = "ChangeEnquiryTypeToolStripMenuItem"
        Me.ChangeEnquiryTypeToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ChangeEnquiryTypeToolStripMenuItem.Text = "Change Enquiry Type"
        '
        'ChangeClosureTypeToolStripMenuItem
        '
        Me.ChangeClosureTypeToolStripMenuItem.Name = "ChangeClosureTypeToolStripMenuItem"
        Me.ChangeClosureTypeToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ChangeClosureTypeToolStripMenuItem.Text = "Change Tentative Closure Date"
        '
        'AddFollowupDetailsToolStripMenuItem
        '
        Me.AddFollowupDetailsToolStripMenuItem.Name = "AddFollowupDetailsToolStripMenuItem"
        Me.AddFollowupDetailsToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AddFollowupDetailsToolStripMenuItem.Text = "Add Followup Details"
        '
        'AddAttachmentToolStripMenuItem
        '
        Me.AddAttachmentToolStripMenuItem.Name = "AddAttachmentToolStripMenuItem"
        Me.AddAttachmentToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AddAttachmentToolStripMenuItem.Text = "Add Attachment"
        '
        'AddLinkToolStripMenuItem
        '
        Me.AddLinkToolStripMenuItem.Name = "AddLinkToolStripMenuItem"
        Me.AddLinkToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AddLinkToolStripMenuItem.Text = "Add Link"
        '
        'tsmAddFTPFile_contextmenu
        '
        Me.tsmAddFTPFile_contextmenu.Name = "tsmAddFTPFile_contextmenu"
        Me.tsmAddFTPFile_contextmenu.Size = New System.Drawing.Size(235, 22)
        Me.tsmAddFTPFile_contextmenu.Text = "Add Attachment(S)"
        '
        'ChkShowAll
        '
        Me.ChkShowAll.AutoSize = True
        Me.ChkShowAll.BackColor = System.Drawing.Color.Transparent
        Me.ChkShowAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShowAll.Location = New System.Drawing.Point(478, 56)
        Me.ChkShowAll.Name = "ChkShowAll"
        Me.ChkShowAll.Size = New System.Drawing.Size(77, 20)
        Me.ChkShowAll.TabIndex = 52
        Me.ChkShowAll.Text = "Show All"
        Me.tooltipFollowup.SetToolTip(Me.ChkShowAll, "Show All ")
        Me.ChkShowAll.UseVisualStyleBackColor = False
        Me.ChkShowAll.Visible = False
        '
        'lblEnquiryDetails
        '
        Me.lblEnquiryDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryDetails.Location = New System.Drawing.Point(31, 56)
        Me.lblEnquiryDetails.Name = "lblEnquiryDetails"
        Me.lblEnquiryDetails.Size = New System.Drawing.Size(376, 18)
        Me.lblEnquiryDetails.TabIndex = 30
        Me.lblEnquiryDetails.Text = "Pending for Followup"
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.FontData.SizeInPoints = 12.0!
        Me.SearchBox.Appearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SearchBox.ContentAreaAppearance = Appearance8
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(461, 240)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance59.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance59.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance59
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance60.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance60.FontData.BoldAsString = "False"
        Appearance60.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance60
        Appearance61.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance61.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance61.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance61
        Appearance62.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance62
        Me.SearchBox.Location = New System.Drawing.Point(478, 12)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(461, 240)
        Me.SearchBox.TabIndex = 51
        Me.SearchBox.Text = "Search"
        Me.SearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.SearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.chkPendingFup)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearchCombo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearchText)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSEnquiryNo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSerach)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label12)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label16)
        Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(455, 211)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(415, 5)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 22
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'chkPendingFup
        '
        Me.chkPendingFup.AutoSize = True
        Me.chkPendingFup.BackColor = System.Drawing.Color.Transparent
        Me.chkPendingFup.Checked = True
        Me.chkPendingFup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPendingFup.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.chkPendingFup.Location = New System.Drawing.Point(20, 132)
        Me.chkPendingFup.Name = "chkPendingFup"
        Me.chkPendingFup.Size = New System.Drawing.Size(144, 20)
        Me.chkPendingFup.TabIndex = 7
        Me.chkPendingFup.Text = "Pending for followup"
        Me.chkPendingFup.UseVisualStyleBackColor = False
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(240, 64)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(163, 23)
        Me.txtSearchValue.TabIndex = 4
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(240, 91)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(163, 24)
        Me.cboSearchValue.TabIndex = 6
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(99, 91)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchCombo.TabIndex = 5
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(99, 63)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchText.TabIndex = 3
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(17, 94)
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
        Me.lblSearchText.Location = New System.Drawing.Point(17, 66)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 18
        Me.lblSearchText.Text = "By Text"
        '
        'txtSEnquiryNo
        '
        Me.txtSEnquiryNo.BackColor = System.Drawing.Color.White
        Me.txtSEnquiryNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtSEnquiryNo.Location = New System.Drawing.Point(99, 9)
        Me.txtSEnquiryNo.MaxLength = 10
        Me.txtSEnquiryNo.Name = "txtSEnquiryNo"
        Me.txtSEnquiryNo.Size = New System.Drawing.Size(86, 23)
        Me.txtSEnquiryNo.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtSEnquiryNo, "Enter Lead Number")
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(99, 36)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(304, 23)
        Me.txtSName.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtSName, "Enter Customer Name")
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
        Me.btnShowAll.Location = New System.Drawing.Point(20, 167)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 28)
        Me.btnShowAll.TabIndex = 9
        Me.btnShowAll.Text = "Show All"
        Me.tooltipFollowup.SetToolTip(Me.btnShowAll, "Show All")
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
        Me.btnSerach.Location = New System.Drawing.Point(328, 167)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 28)
        Me.btnSerach.TabIndex = 8
        Me.btnSerach.Text = "Search"
        Me.tooltipFollowup.SetToolTip(Me.btnSerach, "Search")
        Me.btnSerach.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Lead No."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(17, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Name"
        '
        'tooltipFollowup
        '
        Me.tooltipFollowup.ForeColor = System.Drawing.Color.Black
        '
        'utcFollowup
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.utcFollowup.ActiveTabAppearance = Appearance13
        Me.utcFollowup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.utcFollowup.Appearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.White
        Me.utcFollowup.ClientAreaAppearance = Appearance15
        Me.utcFollowup.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcFollowup.Controls.Add(Me.utpcGeneral)
        Me.utcFollowup.Controls.Add(Me.utpcTeam)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl1)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl2)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl3)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl4)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl5)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl6)
        Appearance17.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcFollowup.HotTrackAppearance = Appearance17
        Me.utcFollowup.Location = New System.Drawing.Point(33, 281)
        Me.utcFollowup.Name = "utcFollowup"
        Appearance27.FontData.BoldAsString = "False"
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.utcFollowup.SelectedTabAppearance = Appearance27
        Me.utcFollowup.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcFollowup.Size = New System.Drawing.Size(958, 453)
        Me.utcFollowup.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance9.BackColor = System.Drawing.Color.White
        Me.utcFollowup.TabHeaderAreaAppearance = Appearance9
        Me.utcFollowup.TabIndex = 56
        Me.utcFollowup.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcFollowup.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.Key = "FUFupDetails"
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Followups"
        UltraTab6.Key = "FUMoreDetails"
        UltraTab6.TabPage = Me.utpcTeam
        UltraTab6.Text = "Lead"
        UltraTab7.Key = "FupContact"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Contacts"
        UltraTab2.Key = "FUProducts"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Products"
        UltraTab3.Key = "FUAttachment"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Attachment"
        UltraTab4.Key = "FULink"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Link"
        UltraTab5.Key = "FUAttachments"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Attachment (S)"
        UltraTab8.Key = "FUQuotation"
        UltraTab8.TabPage = Me.UltraTabPageControl4
        UltraTab8.Text = "Quotation"
        Me.utcFollowup.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab6, UltraTab7, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab8})
        Me.utcFollowup.Visible = False
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 428)
        '
        'lblFiltered
        '
        Me.lblFiltered.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFiltered.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiltered.Location = New System.Drawing.Point(413, 56)
        Me.lblFiltered.Name = "lblFiltered"
        Me.lblFiltered.Size = New System.Drawing.Size(571, 14)
        Me.lblFiltered.TabIndex = 65
        Me.lblFiltered.Text = "Filtered Leads"
        Me.lblFiltered.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uegbCustomSearch
        '
        Me.uegbCustomSearch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance68.BackColor = System.Drawing.Color.White
        Appearance68.BackColor2 = System.Drawing.Color.White
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance68.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance68.FontData.Name = "Tahoma"
        Appearance68.FontData.SizeInPoints = 12.0!
        Me.uegbCustomSearch.Appearance = Appearance68
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance69.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance69.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.uegbCustomSearch.ContentAreaAppearance = Appearance69
        Me.uegbCustomSearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.uegbCustomSearch.ExpandedSize = New System.Drawing.Size(482, 150)
        Me.uegbCustomSearch.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.uegbCustomSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.uegbCustomSearch.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Me.uegbCustomSearch.ForeColor = System.Drawing.Color.Black
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance70.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance70.ForeColor = System.Drawing.Color.Black
        Me.uegbCustomSearch.HeaderAppearance = Appearance70
        Me.uegbCustomSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.uegbCustomSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance63.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance63.FontData.BoldAsString = "False"
        Appearance63.ForeColor = System.Drawing.Color.White
        Me.uegbCustomSearch.HeaderCollapsedAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance64.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance64.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance64.FontData.BoldAsString = "False"
        Appearance64.ForeColor = System.Drawing.Color.White
        Me.uegbCustomSearch.HeaderExpandedAppearance = Appearance64
        Appearance65.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.uegbCustomSearch.HeaderHotTrackingAppearance = Appearance65
        Me.uegbCustomSearch.Location = New System.Drawing.Point(478, 281)
        Me.uegbCustomSearch.Name = "uegbCustomSearch"
        Me.uegbCustomSearch.Size = New System.Drawing.Size(482, 150)
        Me.uegbCustomSearch.TabIndex = 699
        Me.uegbCustomSearch.Text = "Custom Date Filter"
        Me.uegbCustomSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbCustomSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbCustomSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.uegbCustomSearch.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btncusClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblFromDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblToDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpFromDate)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnDateQ)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnFilter)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(476, 121)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'btncusClose
        '
        Me.btncusClose.AutoSize = True
        Me.btncusClose.FlatAppearance.BorderSize = 0
        Me.btncusClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btncusClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncusClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btncusClose.ForeColor = System.Drawing.Color.Black
        Me.btncusClose.Location = New System.Drawing.Point(435, 3)
        Me.btncusClose.Name = "btncusClose"
        Me.btncusClose.Size = New System.Drawing.Size(35, 29)
        Me.btncusClose.TabIndex = 8
        Me.btncusClose.Text = "r"
        Me.btncusClose.UseVisualStyleBackColor = True
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.Location = New System.Drawing.Point(12, 42)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(101, 16)
        Me.lblFromDate.TabIndex = 29
        Me.lblFromDate.Text = "Followup Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(278, 39)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(119, 23)
        Me.dtpToDate.TabIndex = 2
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.Location = New System.Drawing.Point(253, 43)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(24, 16)
        Me.lblToDate.TabIndex = 30
        Me.lblToDate.Text = "To"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(123, 39)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(124, 23)
        Me.dtpFromDate.TabIndex = 1
        '
        'btnDateQ
        '
        Me.btnDateQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btnDateQ.ContextMenuStrip = Me.cmsQuickDateQ
        Me.btnDateQ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnDateQ.FlatAppearance.BorderSize = 0
        Me.btnDateQ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnDateQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDateQ.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateQ.ForeColor = System.Drawing.Color.Black
        Me.btnDateQ.Location = New System.Drawing.Point(408, 38)
        Me.btnDateQ.Name = "btnDateQ"
        Me.btnDateQ.Size = New System.Drawing.Size(37, 25)
        Me.btnDateQ.TabIndex = 3
        Me.btnDateQ.Text = "Q"
        Me.btnDateQ.UseVisualStyleBackColor = False
        '
        'cmsQuickDateQ
        '
        Me.cmsQuickDateQ.BackColor = System.Drawing.Color.White
        Me.cmsQuickDateQ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsQuickDateQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPrevious, Me.tsmiQCurrent, Me.tsmiQNext, Me.tsmiQFinancialYear, Me.tsmiQAll})
        Me.cmsQuickDateQ.Name = "Cmsquickdates"
        Me.cmsQuickDateQ.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsQuickDateQ.Size = New System.Drawing.Size(157, 114)
        '
        'tsmiQPrevious
        '
        Me.tsmiQPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQPreviousWeek, Me.tsmiQPreviousMonth, Me.tsmiQPreviousYear})
        Me.tsmiQPrevious.ForeColor = System.Drawing.Color.Black
        Me.tsmiQPrevious.Name = "tsmiQPrevious"
        Me.tsmiQPrevious.Size = New System.Drawing.Size(156, 22)
        Me.tsmiQPrevious.Text = "Previous"
        '
        'tsmiQPreviousWeek
        '
        Me.tsmiQPreviousWeek.BackColor = System.Drawing.Color.White
        Me.tsmiQPreviousWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiQPreviousWeek.Name = "tsmiQPreviousWeek"
        Me.tsmiQPreviousWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQPreviousWeek.Text = "Week"
        '
        'tsmiQPreviousMonth
        '
        Me.tsmiQPreviousMonth.BackColor = System.Drawing.Color.White
        Me.tsmiQPreviousMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiQPreviousMonth.Name = "tsmiQPreviousMonth"
        Me.tsmiQPreviousMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQPreviousMonth.Text = "Month"
        '
        'tsmiQPreviousYear
        '
        Me.tsmiQPreviousYear.BackColor = System.Drawing.Color.White
        Me.tsmiQPreviousYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiQPreviousYear.Name = "tsmiQPreviousYear"
        Me.tsmiQPreviousYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQPreviousYear.Text = "Year"
        '
        'tsmiQCurrent
        '
        Me.tsmiQCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQCurrentToday, Me.tsmiQCurrentWeek, Me.tsmiQCurrentMonth, Me.tsmiQCurrentYear})
        Me.tsmiQCurrent.ForeColor = System.Drawing.Color.Black
        Me.tsmiQCurrent.Name = "tsmiQCurrent"
        Me.tsmiQCurrent.Size = New System.Drawing.Size(156, 22)
        Me.tsmiQCurrent.Text = "Current"
        '
        'tsmiQCurrentToday
        '
        Me.tsmiQCurrentToday.BackColor = System.Drawing.Color.White
        Me.tsmiQCurrentToday.ForeColor = System.Drawing.Color.Black
        Me.tsmiQCurrentToday.Name = "tsmiQCurrentToday"
        Me.tsmiQCurrentToday.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQCurrentToday.Text = "Today"
        '
        'tsmiQCurrentWeek
        '
        Me.tsmiQCurrentWeek.BackColor = System.Drawing.Color.White
        Me.tsmiQCurrentWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiQCurrentWeek.Name = "tsmiQCurrentWeek"
        Me.tsmiQCurrentWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQCurrentWeek.Text = "Week"
        '
        'tsmiQCurrentMonth
        '
        Me.tsmiQCurrentMonth.BackColor = System.Drawing.Color.White
        Me.tsmiQCurrentMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiQCurrentMonth.Name = "tsmiQCurrentMonth"
        Me.tsmiQCurrentMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQCurrentMonth.Text = "Month"
        '
        'tsmiQCurrentYear
        '
        Me.tsmiQCurrentYear.BackColor = System.Drawing.Color.White
        Me.tsmiQCurrentYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiQCurrentYear.Name = "tsmiQCurrentYear"
        Me.tsmiQCurrentYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQCurrentYear.Text = "Year"
        '
        'tsmiQNext
        '
        Me.tsmiQNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQNextWeek, Me.tsmiQNextMonth, Me.tsmiQNextYear})
        Me.tsmiQNext.ForeColor = System.Drawing.Color.Black
        Me.tsmiQNext.Name = "tsmiQNext"
        Me.tsmiQNext.Size = New System.Drawing.Size(156, 22)
        Me.tsmiQNext.Text = "Next"
        '
        'tsmiQNextWeek
        '
        Me.tsmiQNextWeek.BackColor = System.Drawing.Color.White
        Me.tsmiQNextWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiQNextWeek.Name = "tsmiQNextWeek"
        Me.tsmiQNextWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQNextWeek.Text = "Week"
        '
        'tsmiQNextMonth
        '
        Me.tsmiQNextMonth.BackColor = System.Drawing.Color.White
        Me.tsmiQNextMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiQNextMonth.Name = "tsmiQNextMonth"
        Me.tsmiQNextMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQNextMonth.Text = "Month"
        '
        'tsmiQNextYear
        '
        Me.tsmiQNextYear.BackColor = System.Drawing.Color.White
        Me.tsmiQNextYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiQNextYear.Name = "tsmiQNextYear"
        Me.tsmiQNextYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiQNextYear.Text = "Year"
        '
        'tsmiQFinancialYear
        '
        Me.tsmiQFinancialYear.BackColor = System.Drawing.Color.White
        Me.tsmiQFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQFinancialYearPrevious, Me.tsmiQFinancialYearCurrent, Me.tsmiQFinancialYearNext})
        Me.tsmiQFinancialYear.Name = "tsmiQFinancialYear"
        Me.tsmiQFinancialYear.Size = New System.Drawing.Size(156, 22)
        Me.tsmiQFinancialYear.Text = "Financial Year"
        '
        'tsmiQFinancialYearPrevious
        '
        Me.tsmiQFinancialYearPrevious.BackColor = System.Drawing.Color.White
        Me.tsmiQFinancialYearPrevious.Name = "tsmiQFinancialYearPrevious"
        Me.tsmiQFinancialYearPrevious.Size = New System.Drawing.Size(124, 22)
        Me.tsmiQFinancialYearPrevious.Text = "Previous"
        '
        'tsmiQFinancialYearCurrent
        '
        Me.tsmiQFinancialYearCurrent.BackColor = System.Drawing.Color.White
        Me.tsmiQFinancialYearCurrent.Name = "tsmiQFinancialYearCurrent"
        Me.tsmiQFinancialYearCurrent.Size = New System.Drawing.Size(124, 22)
        Me.tsmiQFinancialYearCurrent.Text = "Current"
        '
        'tsmiQFinancialYearNext
        '
        Me.tsmiQFinancialYearNext.BackColor = System.Drawing.Color.White
        Me.tsmiQFinancialYearNext.Name = "tsmiQFinancialYearNext"
        Me.tsmiQFinancialYearNext.Size = New System.Drawing.Size(124, 22)
        Me.tsmiQFinancialYearNext.Text = "Next"
        '
        'tsmiQAll
        '
        Me.tsmiQAll.BackColor = System.Drawing.Color.White
        Me.tsmiQAll.Name = "tsmiQAll"
        Me.tsmiQAll.Size = New System.Drawing.Size(156, 22)
        Me.tsmiQAll.Text = "All"
        '
        'btnFilter
        '
        Me.btnFilter.AutoSize = True
        Me.btnFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFilter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.ForeColor = System.Drawing.Color.White
        Me.btnFilter.Location = New System.Drawing.Point(343, 81)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(102, 26)
        Me.btnFilter.TabIndex = 7
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'frmFollowUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.uegbCustomSearch)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.lblFiltered)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblEnquiryDetails)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.utcFollowup)
        Me.Controls.Add(Me.dtpClosureDate1)
        Me.Controls.Add(Me.lblClosureDate)
        Me.Controls.Add(Me.ChkShowAll)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmFollowUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Follow Up"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.ContextMenuFollowupDetail.ResumeLayout(False)
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTeam.ResumeLayout(False)
        Me.utpcTeam.PerformLayout()
        CType(Me.picCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.ContextMenuAttachment.ResumeLayout(False)
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuLink.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.cmsFTP.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.cmsQuotation.ResumeLayout(False)
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.cmsDateFilter.ResumeLayout(False)
        CType(Me.ErrFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsShowFupDetails.ResumeLayout(False)
        Me.contextFollowupMenu.ResumeLayout(False)
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.utcFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcFollowup.ResumeLayout(False)
        CType(Me.uegbCustomSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbCustomSearch.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.cmsQuickDateQ.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
