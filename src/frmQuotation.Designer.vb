Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuotation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.cboCreatedBy = New System.Windows.Forms.ComboBox()
        Me.txtCreatedby = New System.Windows.Forms.TextBox()
        Me.lblCreatedBy = New System.Windows.Forms.Label()
        Me.btnCustomer = New System.Windows.Forms.Button()
        Me.btnContract = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cboCustomer = New System.Windows.Forms.ComboBox()
        Me.btnAddCustomer = New System.Windows.Forms.Button()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.btnLeadOpen = New System.Windows.Forms.Button()
        Me.txtLead = New System.Windows.Forms.TextBox()
        Me.lblLead = New System.Windows.Forms.Label()
        Me.btnAddQuotTypeCombo = New System.Windows.Forms.Button()
        Me.btnRefreshQuotTypeCombo = New System.Windows.Forms.Button()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.lblcontactPerson = New System.Windows.Forms.Label()
        Me.cboQuotType = New System.Windows.Forms.ComboBox()
        Me.lblQuotType = New System.Windows.Forms.Label()
        Me.txtTaxNumber = New System.Windows.Forms.TextBox()
        Me.lblTaxNumber = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtCusName = New System.Windows.Forms.TextBox()
        Me.lblCusName = New System.Windows.Forms.Label()
        Me.dtpQuotDate = New System.Windows.Forms.DateTimePicker()
        Me.lblQdate = New System.Windows.Forms.Label()
        Me.txtQuotno = New System.Windows.Forms.TextBox()
        Me.lblQuotNo = New System.Windows.Forms.Label()
        Me.utpcProducts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdProducts = New System.Windows.Forms.DataGridView()
        Me.lblProducts = New System.Windows.Forms.Label()
        Me.btnMnuProducts = New System.Windows.Forms.Button()
        Me.cmsProducts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmProductsAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProductsEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProductsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.utpcTax = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnRound = New System.Windows.Forms.Button()
        Me.btnMnuTax = New System.Windows.Forms.Button()
        Me.cmsTax = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTaxAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTaxEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTaxDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.grdTax = New System.Windows.Forms.DataGridView()
        Me.lblTaxDetails = New System.Windows.Forms.Label()
        Me.txtRounding = New System.Windows.Forms.TextBox()
        Me.lblrounding = New System.Windows.Forms.Label()
        Me.txtBilledAmount = New System.Windows.Forms.TextBox()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.btnAddTax = New System.Windows.Forms.Button()
        Me.lblTax = New System.Windows.Forms.Label()
        Me.txtGrossTotal = New System.Windows.Forms.TextBox()
        Me.lblNetAmount = New System.Windows.Forms.Label()
        Me.lblGrandTotal = New System.Windows.Forms.Label()
        Me.utpcTerms = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdTerms = New System.Windows.Forms.DataGridView()
        Me.cboTermsName = New System.Windows.Forms.ComboBox()
        Me.lblTermsName = New System.Windows.Forms.Label()
        Me.utpcNotes = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotesCountThankYou = New System.Windows.Forms.Label()
        Me.lblNotesCountHeader = New System.Windows.Forms.Label()
        Me.txtThankYouNote = New System.Windows.Forms.TextBox()
        Me.lblThankYouNote = New System.Windows.Forms.Label()
        Me.txtHeaderNote = New System.Windows.Forms.TextBox()
        Me.lblHeaderNote = New System.Windows.Forms.Label()
        Me.btnTermConds = New System.Windows.Forms.Button()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnMainDelete = New System.Windows.Forms.ToolStripButton()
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
        Me.tsmiFinanCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinanNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCustom = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsddbPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiPlainPaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbMore = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiCreateCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReverseCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.utcQuotation = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.grdQuotation = New System.Windows.Forms.DataGridView()
        Me.ultraSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.lblSearchBy = New System.Windows.Forms.Label()
        Me.lblSearchBy2 = New System.Windows.Forms.Label()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSerach = New System.Windows.Forms.Button()
        Me.txtSCustomerName = New System.Windows.Forms.TextBox()
        Me.lblSCustomerName = New System.Windows.Forms.Label()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTipQuotation = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTrialentry = New System.Windows.Forms.Label()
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
        Me.uegbDateFilter = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel3 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnCloseFilter = New System.Windows.Forms.Button()
        Me.txtDateFilterName = New System.Windows.Forms.TextBox()
        Me.lblDateFilterName = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.btnDateFilterSearch = New System.Windows.Forms.Button()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.lblQuotationList = New System.Windows.Forms.Label()
        Me.utpcGeneral.SuspendLayout()
        Me.utpcProducts.SuspendLayout()
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsProducts.SuspendLayout()
        Me.utpcTax.SuspendLayout()
        Me.cmsTax.SuspendLayout()
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTerms.SuspendLayout()
        CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcNotes.SuspendLayout()
        Me.TlStrip.SuspendLayout()
        Me.Cmsquickdates.SuspendLayout()
        CType(Me.utcQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcQuotation.SuspendLayout()
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraSearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsQuickDateQ.SuspendLayout()
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbDateFilter.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.cboTeam)
        Me.utpcGeneral.Controls.Add(Me.lblTeam)
        Me.utpcGeneral.Controls.Add(Me.cboCreatedBy)
        Me.utpcGeneral.Controls.Add(Me.txtCreatedby)
        Me.utpcGeneral.Controls.Add(Me.lblCreatedBy)
        Me.utpcGeneral.Controls.Add(Me.btnCustomer)
        Me.utpcGeneral.Controls.Add(Me.btnContract)
        Me.utpcGeneral.Controls.Add(Me.txtDescription)
        Me.utpcGeneral.Controls.Add(Me.lblDescription)
        Me.utpcGeneral.Controls.Add(Me.cboCustomer)
        Me.utpcGeneral.Controls.Add(Me.btnAddCustomer)
        Me.utpcGeneral.Controls.Add(Me.lblCustomer)
        Me.utpcGeneral.Controls.Add(Me.btnLeadOpen)
        Me.utpcGeneral.Controls.Add(Me.txtLead)
        Me.utpcGeneral.Controls.Add(Me.lblLead)
        Me.utpcGeneral.Controls.Add(Me.btnAddQuotTypeCombo)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshQuotTypeCombo)
        Me.utpcGeneral.Controls.Add(Me.txtContactPerson)
        Me.utpcGeneral.Controls.Add(Me.lblcontactPerson)
        Me.utpcGeneral.Controls.Add(Me.cboQuotType)
        Me.utpcGeneral.Controls.Add(Me.lblQuotType)
        Me.utpcGeneral.Controls.Add(Me.txtTaxNumber)
        Me.utpcGeneral.Controls.Add(Me.lblTaxNumber)
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        Me.utpcGeneral.Controls.Add(Me.txtCusName)
        Me.utpcGeneral.Controls.Add(Me.lblCusName)
        Me.utpcGeneral.Controls.Add(Me.dtpQuotDate)
        Me.utpcGeneral.Controls.Add(Me.lblQdate)
        Me.utpcGeneral.Controls.Add(Me.txtQuotno)
        Me.utpcGeneral.Controls.Add(Me.lblQuotNo)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 26)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(956, 418)
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.White
        Me.cboTeam.DropDownWidth = 180
        Me.cboTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(602, 102)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(301, 24)
        Me.cboTeam.TabIndex = 13
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(517, 106)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(53, 16)
        Me.lblTeam.TabIndex = 66481
        Me.lblTeam.Text = "Team *"
        '
        'cboCreatedBy
        '
        Me.cboCreatedBy.BackColor = System.Drawing.Color.White
        Me.cboCreatedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCreatedBy.ForeColor = System.Drawing.Color.Black
        Me.cboCreatedBy.FormattingEnabled = True
        Me.cboCreatedBy.Location = New System.Drawing.Point(602, 139)
        Me.cboCreatedBy.Name = "cboCreatedBy"
        Me.cboCreatedBy.Size = New System.Drawing.Size(301, 24)
        Me.cboCreatedBy.TabIndex = 14
        Me.ToolTipQuotation.SetToolTip(Me.cboCreatedBy, "Select Employee")
        '
        'txtCreatedby
        '
        Me.txtCreatedby.BackColor = System.Drawing.Color.Red
        Me.txtCreatedby.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreatedby.ForeColor = System.Drawing.Color.Black
        Me.txtCreatedby.Location = New System.Drawing.Point(604, 352)
        Me.txtCreatedby.MaxLength = 50
        Me.txtCreatedby.Name = "txtCreatedby"
        Me.txtCreatedby.ReadOnly = True
        Me.txtCreatedby.Size = New System.Drawing.Size(301, 23)
        Me.txtCreatedby.TabIndex = 14
        Me.ToolTipQuotation.SetToolTip(Me.txtCreatedby, "Employee")
        Me.txtCreatedby.Visible = False
        '
        'lblCreatedBy
        '
        Me.lblCreatedBy.AutoSize = True
        Me.lblCreatedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblCreatedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedBy.Location = New System.Drawing.Point(517, 143)
        Me.lblCreatedBy.Name = "lblCreatedBy"
        Me.lblCreatedBy.Size = New System.Drawing.Size(82, 16)
        Me.lblCreatedBy.TabIndex = 66476
        Me.lblCreatedBy.Text = "Created By *"
        '
        'btnCustomer
        '
        Me.btnCustomer.BackgroundImage = My.Resources.Resources.Customer2018
        Me.btnCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCustomer.FlatAppearance.BorderSize = 0
        Me.btnCustomer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomer.ForeColor = System.Drawing.Color.Black
        Me.btnCustomer.Location = New System.Drawing.Point(121, 104)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(20, 20)
        Me.btnCustomer.TabIndex = 66474
        Me.btnCustomer.UseVisualStyleBackColor = True
        Me.btnCustomer.Visible = False
        '
        'btnContract
        '
        Me.btnContract.BackgroundImage = My.Resources.Resources.Quotation2022
        Me.btnContract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnContract.FlatAppearance.BorderSize = 0
        Me.btnContract.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContract.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContract.ForeColor = System.Drawing.Color.Black
        Me.btnContract.Location = New System.Drawing.Point(118, 71)
        Me.btnContract.Name = "btnContract"
        Me.btnContract.Size = New System.Drawing.Size(25, 25)
        Me.btnContract.TabIndex = 66473
        Me.btnContract.UseVisualStyleBackColor = True
        Me.btnContract.Visible = False
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.Red
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.Color.Black
        Me.txtDescription.Location = New System.Drawing.Point(476, 354)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(122, 21)
        Me.txtDescription.TabIndex = 13
        Me.ToolTipQuotation.SetToolTip(Me.txtDescription, "Enter Description")
        Me.txtDescription.Visible = False
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.Red
        Me.lblDescription.Location = New System.Drawing.Point(399, 354)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(71, 16)
        Me.lblDescription.TabIndex = 1098
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Visible = False
        '
        'cboCustomer
        '
        Me.cboCustomer.BackColor = System.Drawing.Color.Red
        Me.cboCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCustomer.ForeColor = System.Drawing.Color.White
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(604, 381)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(301, 24)
        Me.cboCustomer.TabIndex = 3
        Me.ToolTipQuotation.SetToolTip(Me.cboCustomer, "Select Customer")
        Me.cboCustomer.Visible = False
        '
        'btnAddCustomer
        '
        Me.btnAddCustomer.BackColor = System.Drawing.Color.White
        Me.btnAddCustomer.BackgroundImage = My.Resources.Resources.bLink2018
        Me.btnAddCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddCustomer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnAddCustomer.FlatAppearance.BorderSize = 0
        Me.btnAddCustomer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCustomer.ForeColor = System.Drawing.Color.Black
        Me.btnAddCustomer.Location = New System.Drawing.Point(421, 105)
        Me.btnAddCustomer.Name = "btnAddCustomer"
        Me.btnAddCustomer.Size = New System.Drawing.Size(16, 16)
        Me.btnAddCustomer.TabIndex = 6
        Me.ToolTipQuotation.SetToolTip(Me.btnAddCustomer, "Select Customer (Ctrl L)")
        Me.btnAddCustomer.UseVisualStyleBackColor = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Red
        Me.lblCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.White
        Me.lblCustomer.Location = New System.Drawing.Point(481, 389)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(75, 16)
        Me.lblCustomer.TabIndex = 1074
        Me.lblCustomer.Text = "Customer *"
        Me.lblCustomer.Visible = False
        '
        'btnLeadOpen
        '
        Me.btnLeadOpen.BackgroundImage = My.Resources.Resources.bLink2018
        Me.btnLeadOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLeadOpen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnLeadOpen.FlatAppearance.BorderSize = 0
        Me.btnLeadOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnLeadOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLeadOpen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeadOpen.ForeColor = System.Drawing.Color.Black
        Me.btnLeadOpen.Location = New System.Drawing.Point(267, 75)
        Me.btnLeadOpen.Name = "btnLeadOpen"
        Me.btnLeadOpen.Size = New System.Drawing.Size(16, 16)
        Me.btnLeadOpen.TabIndex = 4
        Me.ToolTipQuotation.SetToolTip(Me.btnLeadOpen, "Select Lead (Ctrl L)")
        Me.btnLeadOpen.UseVisualStyleBackColor = True
        '
        'txtLead
        '
        Me.txtLead.BackColor = System.Drawing.Color.White
        Me.txtLead.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLead.ForeColor = System.Drawing.Color.Black
        Me.txtLead.Location = New System.Drawing.Point(147, 72)
        Me.txtLead.MaxLength = 25
        Me.txtLead.Name = "txtLead"
        Me.txtLead.Size = New System.Drawing.Size(114, 23)
        Me.txtLead.TabIndex = 3
        Me.txtLead.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipQuotation.SetToolTip(Me.txtLead, "Lead")
        '
        'lblLead
        '
        Me.lblLead.AutoSize = True
        Me.lblLead.BackColor = System.Drawing.Color.Transparent
        Me.lblLead.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLead.Location = New System.Drawing.Point(35, 75)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(35, 16)
        Me.lblLead.TabIndex = 1102
        Me.lblLead.Text = "Lead"
        '
        'btnAddQuotTypeCombo
        '
        Me.btnAddQuotTypeCombo.BackgroundImage = CType(resources.GetObject("btnAddQuotTypeCombo.BackgroundImage"), System.Drawing.Image)
        Me.btnAddQuotTypeCombo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddQuotTypeCombo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddQuotTypeCombo.FlatAppearance.BorderSize = 0
        Me.btnAddQuotTypeCombo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddQuotTypeCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddQuotTypeCombo.Font = New System.Drawing.Font("Wingdings 2", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnAddQuotTypeCombo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddQuotTypeCombo.Location = New System.Drawing.Point(803, 71)
        Me.btnAddQuotTypeCombo.Name = "btnAddQuotTypeCombo"
        Me.btnAddQuotTypeCombo.Size = New System.Drawing.Size(16, 16)
        Me.btnAddQuotTypeCombo.TabIndex = 11
        Me.ToolTipQuotation.SetToolTip(Me.btnAddQuotTypeCombo, "Add Quotation Type")
        Me.btnAddQuotTypeCombo.UseVisualStyleBackColor = True
        '
        'btnRefreshQuotTypeCombo
        '
        Me.btnRefreshQuotTypeCombo.BackgroundImage = CType(resources.GetObject("btnRefreshQuotTypeCombo.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshQuotTypeCombo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshQuotTypeCombo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshQuotTypeCombo.FlatAppearance.BorderSize = 0
        Me.btnRefreshQuotTypeCombo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshQuotTypeCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshQuotTypeCombo.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnRefreshQuotTypeCombo.Location = New System.Drawing.Point(832, 71)
        Me.btnRefreshQuotTypeCombo.Name = "btnRefreshQuotTypeCombo"
        Me.btnRefreshQuotTypeCombo.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshQuotTypeCombo.TabIndex = 12
        Me.ToolTipQuotation.SetToolTip(Me.btnRefreshQuotTypeCombo, "Refresh Quotation Type")
        Me.btnRefreshQuotTypeCombo.UseVisualStyleBackColor = True
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(147, 132)
        Me.txtContactPerson.MaxLength = 100
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(301, 23)
        Me.txtContactPerson.TabIndex = 7
        Me.ToolTipQuotation.SetToolTip(Me.txtContactPerson, "Enter Contact Person")
        '
        'lblcontactPerson
        '
        Me.lblcontactPerson.AutoSize = True
        Me.lblcontactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblcontactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcontactPerson.Location = New System.Drawing.Point(35, 135)
        Me.lblcontactPerson.Name = "lblcontactPerson"
        Me.lblcontactPerson.Size = New System.Drawing.Size(94, 16)
        Me.lblcontactPerson.TabIndex = 1096
        Me.lblcontactPerson.Text = "Contact Person"
        '
        'cboQuotType
        '
        Me.cboQuotType.BackColor = System.Drawing.Color.White
        Me.cboQuotType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboQuotType.ForeColor = System.Drawing.Color.Black
        Me.cboQuotType.FormattingEnabled = True
        Me.cboQuotType.Location = New System.Drawing.Point(602, 67)
        Me.cboQuotType.Name = "cboQuotType"
        Me.cboQuotType.Size = New System.Drawing.Size(188, 24)
        Me.cboQuotType.TabIndex = 10
        Me.ToolTipQuotation.SetToolTip(Me.cboQuotType, "Select Quotation Type")
        '
        'lblQuotType
        '
        Me.lblQuotType.AutoSize = True
        Me.lblQuotType.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotType.Location = New System.Drawing.Point(517, 71)
        Me.lblQuotType.Name = "lblQuotType"
        Me.lblQuotType.Size = New System.Drawing.Size(36, 16)
        Me.lblQuotType.TabIndex = 1092
        Me.lblQuotType.Text = "Type"
        '
        'txtTaxNumber
        '
        Me.txtTaxNumber.BackColor = System.Drawing.Color.White
        Me.txtTaxNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxNumber.ForeColor = System.Drawing.Color.Black
        Me.txtTaxNumber.Location = New System.Drawing.Point(147, 260)
        Me.txtTaxNumber.MaxLength = 100
        Me.txtTaxNumber.Multiline = True
        Me.txtTaxNumber.Name = "txtTaxNumber"
        Me.txtTaxNumber.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTaxNumber.Size = New System.Drawing.Size(301, 50)
        Me.txtTaxNumber.TabIndex = 9
        Me.ToolTipQuotation.SetToolTip(Me.txtTaxNumber, "Enter Tax No.")
        '
        'lblTaxNumber
        '
        Me.lblTaxNumber.AutoSize = True
        Me.lblTaxNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxNumber.Location = New System.Drawing.Point(35, 263)
        Me.lblTaxNumber.Name = "lblTaxNumber"
        Me.lblTaxNumber.Size = New System.Drawing.Size(52, 16)
        Me.lblTaxNumber.TabIndex = 1089
        Me.lblTaxNumber.Text = "Tax No."
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(147, 163)
        Me.txtAddress.MaxLength = 200
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(301, 89)
        Me.txtAddress.TabIndex = 8
        Me.ToolTipQuotation.SetToolTip(Me.txtAddress, "Enter Address")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(35, 187)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(54, 16)
        Me.lblAddress.TabIndex = 1080
        Me.lblAddress.Text = "Address"
        '
        'txtCusName
        '
        Me.txtCusName.BackColor = System.Drawing.Color.White
        Me.txtCusName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusName.ForeColor = System.Drawing.Color.Black
        Me.txtCusName.Location = New System.Drawing.Point(147, 102)
        Me.txtCusName.MaxLength = 50
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(268, 23)
        Me.txtCusName.TabIndex = 5
        Me.ToolTipQuotation.SetToolTip(Me.txtCusName, "Enter Name or Select Customer name")
        '
        'lblCusName
        '
        Me.lblCusName.AutoSize = True
        Me.lblCusName.BackColor = System.Drawing.Color.Transparent
        Me.lblCusName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusName.Location = New System.Drawing.Point(35, 105)
        Me.lblCusName.Name = "lblCusName"
        Me.lblCusName.Size = New System.Drawing.Size(53, 16)
        Me.lblCusName.TabIndex = 1078
        Me.lblCusName.Text = "Name *"
        '
        'dtpQuotDate
        '
        Me.dtpQuotDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpQuotDate.CustomFormat = ""
        Me.dtpQuotDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpQuotDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpQuotDate.Location = New System.Drawing.Point(330, 33)
        Me.dtpQuotDate.Name = "dtpQuotDate"
        Me.dtpQuotDate.Size = New System.Drawing.Size(118, 23)
        Me.dtpQuotDate.TabIndex = 2
        Me.ToolTipQuotation.SetToolTip(Me.dtpQuotDate, "Quotation Date")
        '
        'lblQdate
        '
        Me.lblQdate.AutoSize = True
        Me.lblQdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQdate.Location = New System.Drawing.Point(285, 36)
        Me.lblQdate.Name = "lblQdate"
        Me.lblQdate.Size = New System.Drawing.Size(34, 16)
        Me.lblQdate.TabIndex = 1071
        Me.lblQdate.Text = "Date"
        '
        'txtQuotno
        '
        Me.txtQuotno.BackColor = System.Drawing.Color.White
        Me.txtQuotno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQuotno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuotno.ForeColor = System.Drawing.Color.Black
        Me.txtQuotno.Location = New System.Drawing.Point(149, 36)
        Me.txtQuotno.Name = "txtQuotno"
        Me.txtQuotno.Size = New System.Drawing.Size(114, 16)
        Me.txtQuotno.TabIndex = 1
        Me.txtQuotno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipQuotation.SetToolTip(Me.txtQuotno, "Enter Quotation No")
        '
        'lblQuotNo
        '
        Me.lblQuotNo.AutoSize = True
        Me.lblQuotNo.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotNo.Location = New System.Drawing.Point(35, 36)
        Me.lblQuotNo.Name = "lblQuotNo"
        Me.lblQuotNo.Size = New System.Drawing.Size(86, 16)
        Me.lblQuotNo.TabIndex = 1069
        Me.lblQuotNo.Text = "Quotation No."
        '
        'utpcProducts
        '
        Me.utpcProducts.Controls.Add(Me.grdProducts)
        Me.utpcProducts.Controls.Add(Me.lblProducts)
        Me.utpcProducts.Controls.Add(Me.btnMnuProducts)
        Me.utpcProducts.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcProducts.Name = "utpcProducts"
        Me.utpcProducts.Size = New System.Drawing.Size(956, 418)
        '
        'grdProducts
        '
        Me.grdProducts.AllowUserToAddRows = False
        Me.grdProducts.AllowUserToDeleteRows = False
        Me.grdProducts.AllowUserToOrderColumns = True
        Me.grdProducts.AllowUserToResizeRows = False
        Me.grdProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProducts.BackgroundColor = System.Drawing.Color.White
        Me.grdProducts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProducts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProducts.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProducts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProducts.EnableHeadersVisualStyles = False
        Me.grdProducts.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdProducts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdProducts.Location = New System.Drawing.Point(29, 42)
        Me.grdProducts.MultiSelect = False
        Me.grdProducts.Name = "grdProducts"
        Me.grdProducts.ReadOnly = True
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProducts.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdProducts.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProducts.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdProducts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProducts.Size = New System.Drawing.Size(900, 338)
        Me.grdProducts.TabIndex = 606
        Me.grdProducts.TabStop = False
        Me.ToolTipQuotation.SetToolTip(Me.grdProducts, "Product Details")
        '
        'lblProducts
        '
        Me.lblProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblProducts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProducts.Location = New System.Drawing.Point(29, 23)
        Me.lblProducts.Name = "lblProducts"
        Me.lblProducts.Size = New System.Drawing.Size(303, 16)
        Me.lblProducts.TabIndex = 615
        Me.lblProducts.Text = "Products *"
        '
        'btnMnuProducts
        '
        Me.btnMnuProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMnuProducts.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnMnuProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMnuProducts.ContextMenuStrip = Me.cmsProducts
        Me.btnMnuProducts.FlatAppearance.BorderSize = 0
        Me.btnMnuProducts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnMnuProducts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMnuProducts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMnuProducts.Location = New System.Drawing.Point(905, 15)
        Me.btnMnuProducts.Name = "btnMnuProducts"
        Me.btnMnuProducts.Size = New System.Drawing.Size(24, 24)
        Me.btnMnuProducts.TabIndex = 607
        Me.btnMnuProducts.UseVisualStyleBackColor = True
        '
        'cmsProducts
        '
        Me.cmsProducts.BackColor = System.Drawing.Color.White
        Me.cmsProducts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProductsAdd, Me.tsmProductsEdit, Me.tsmProductsDelete})
        Me.cmsProducts.Name = "cmsQuotationDetails"
        Me.cmsProducts.Size = New System.Drawing.Size(158, 70)
        '
        'tsmProductsAdd
        '
        Me.tsmProductsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmProductsAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmProductsAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmProductsAdd.Name = "tsmProductsAdd"
        Me.tsmProductsAdd.Size = New System.Drawing.Size(157, 22)
        Me.tsmProductsAdd.Text = "Add Product"
        Me.tsmProductsAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmProductsEdit
        '
        Me.tsmProductsEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmProductsEdit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmProductsEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmProductsEdit.Name = "tsmProductsEdit"
        Me.tsmProductsEdit.Size = New System.Drawing.Size(157, 22)
        Me.tsmProductsEdit.Text = "Edit Product"
        Me.tsmProductsEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmProductsDelete
        '
        Me.tsmProductsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmProductsDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmProductsDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmProductsDelete.Name = "tsmProductsDelete"
        Me.tsmProductsDelete.Size = New System.Drawing.Size(157, 22)
        Me.tsmProductsDelete.Text = "Delete Product"
        Me.tsmProductsDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'utpcTax
        '
        Me.utpcTax.Controls.Add(Me.btnRound)
        Me.utpcTax.Controls.Add(Me.btnMnuTax)
        Me.utpcTax.Controls.Add(Me.grdTax)
        Me.utpcTax.Controls.Add(Me.lblTaxDetails)
        Me.utpcTax.Controls.Add(Me.txtRounding)
        Me.utpcTax.Controls.Add(Me.lblrounding)
        Me.utpcTax.Controls.Add(Me.txtBilledAmount)
        Me.utpcTax.Controls.Add(Me.txtTaxAmount)
        Me.utpcTax.Controls.Add(Me.btnAddTax)
        Me.utpcTax.Controls.Add(Me.lblTax)
        Me.utpcTax.Controls.Add(Me.txtGrossTotal)
        Me.utpcTax.Controls.Add(Me.lblNetAmount)
        Me.utpcTax.Controls.Add(Me.lblGrandTotal)
        Me.utpcTax.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTax.Name = "utpcTax"
        Me.utpcTax.Size = New System.Drawing.Size(956, 418)
        '
        'btnRound
        '
        Me.btnRound.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRound.AutoSize = True
        Me.btnRound.BackColor = System.Drawing.Color.White
        Me.btnRound.BackgroundImage = My.Resources.Resources._2020_RoundDown
        Me.btnRound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRound.FlatAppearance.BorderSize = 0
        Me.btnRound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRound.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRound.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnRound.Location = New System.Drawing.Point(765, 150)
        Me.btnRound.Name = "btnRound"
        Me.btnRound.Size = New System.Drawing.Size(24, 24)
        Me.btnRound.TabIndex = 619
        Me.ToolTipQuotation.SetToolTip(Me.btnRound, "Round Down")
        Me.btnRound.UseVisualStyleBackColor = False
        '
        'btnMnuTax
        '
        Me.btnMnuTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMnuTax.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnMnuTax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMnuTax.ContextMenuStrip = Me.cmsTax
        Me.btnMnuTax.FlatAppearance.BorderSize = 0
        Me.btnMnuTax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnMnuTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMnuTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMnuTax.Location = New System.Drawing.Point(421, 24)
        Me.btnMnuTax.Name = "btnMnuTax"
        Me.btnMnuTax.Size = New System.Drawing.Size(24, 24)
        Me.btnMnuTax.TabIndex = 618
        Me.btnMnuTax.UseVisualStyleBackColor = True
        '
        'cmsTax
        '
        Me.cmsTax.BackColor = System.Drawing.Color.White
        Me.cmsTax.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTaxAdd, Me.tsmiTaxEdit, Me.tsmiTaxDelete})
        Me.cmsTax.Name = "cmsQuotationDetails"
        Me.cmsTax.Size = New System.Drawing.Size(135, 70)
        '
        'tsmiTaxAdd
        '
        Me.tsmiTaxAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTaxAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTaxAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTaxAdd.Name = "tsmiTaxAdd"
        Me.tsmiTaxAdd.Size = New System.Drawing.Size(134, 22)
        Me.tsmiTaxAdd.Text = "Add Tax"
        Me.tsmiTaxAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiTaxEdit
        '
        Me.tsmiTaxEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTaxEdit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTaxEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTaxEdit.Name = "tsmiTaxEdit"
        Me.tsmiTaxEdit.Size = New System.Drawing.Size(134, 22)
        Me.tsmiTaxEdit.Text = "Edit Tax"
        Me.tsmiTaxEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiTaxDelete
        '
        Me.tsmiTaxDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTaxDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTaxDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTaxDelete.Name = "tsmiTaxDelete"
        Me.tsmiTaxDelete.Size = New System.Drawing.Size(134, 22)
        Me.tsmiTaxDelete.Text = "Delete Tax"
        Me.tsmiTaxDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdTax
        '
        Me.grdTax.AllowUserToAddRows = False
        Me.grdTax.AllowUserToDeleteRows = False
        Me.grdTax.AllowUserToOrderColumns = True
        Me.grdTax.AllowUserToResizeRows = False
        Me.grdTax.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTax.BackgroundColor = System.Drawing.Color.White
        Me.grdTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTax.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTax.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTax.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTax.EnableHeadersVisualStyles = False
        Me.grdTax.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdTax.Location = New System.Drawing.Point(28, 51)
        Me.grdTax.MultiSelect = False
        Me.grdTax.Name = "grdTax"
        Me.grdTax.ReadOnly = True
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTax.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdTax.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTax.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTax.Size = New System.Drawing.Size(416, 329)
        Me.grdTax.TabIndex = 616
        Me.grdTax.TabStop = False
        Me.ToolTipQuotation.SetToolTip(Me.grdTax, "Tax Details")
        '
        'lblTaxDetails
        '
        Me.lblTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxDetails.Location = New System.Drawing.Point(28, 32)
        Me.lblTaxDetails.Name = "lblTaxDetails"
        Me.lblTaxDetails.Size = New System.Drawing.Size(303, 16)
        Me.lblTaxDetails.TabIndex = 617
        Me.lblTaxDetails.Text = "Tax"
        '
        'txtRounding
        '
        Me.txtRounding.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRounding.BackColor = System.Drawing.Color.White
        Me.txtRounding.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRounding.ForeColor = System.Drawing.Color.Black
        Me.txtRounding.Location = New System.Drawing.Point(623, 151)
        Me.txtRounding.Name = "txtRounding"
        Me.txtRounding.Size = New System.Drawing.Size(129, 23)
        Me.txtRounding.TabIndex = 617
        Me.txtRounding.TabStop = False
        Me.txtRounding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipQuotation.SetToolTip(Me.txtRounding, "Enter Round Down")
        '
        'lblrounding
        '
        Me.lblrounding.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblrounding.AutoSize = True
        Me.lblrounding.BackColor = System.Drawing.Color.Transparent
        Me.lblrounding.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrounding.Location = New System.Drawing.Point(491, 154)
        Me.lblrounding.Name = "lblrounding"
        Me.lblrounding.Size = New System.Drawing.Size(61, 16)
        Me.lblrounding.TabIndex = 618
        Me.lblrounding.Text = "Rounding"
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBilledAmount.BackColor = System.Drawing.Color.White
        Me.txtBilledAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBilledAmount.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilledAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBilledAmount.Location = New System.Drawing.Point(553, 188)
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.Size = New System.Drawing.Size(199, 22)
        Me.txtBilledAmount.TabIndex = 612
        Me.txtBilledAmount.TabStop = False
        Me.txtBilledAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxAmount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(623, 125)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.Size = New System.Drawing.Size(129, 23)
        Me.txtTaxAmount.TabIndex = 610
        Me.txtTaxAmount.TabStop = False
        Me.txtTaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAddTax
        '
        Me.btnAddTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddTax.AutoSize = True
        Me.btnAddTax.BackColor = System.Drawing.Color.LightCoral
        Me.btnAddTax.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnAddTax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnAddTax.Location = New System.Drawing.Point(586, 286)
        Me.btnAddTax.Name = "btnAddTax"
        Me.btnAddTax.Size = New System.Drawing.Size(75, 28)
        Me.btnAddTax.TabIndex = 613
        Me.btnAddTax.Text = "Tax"
        Me.btnAddTax.UseVisualStyleBackColor = False
        Me.btnAddTax.Visible = False
        '
        'lblTax
        '
        Me.lblTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax.Location = New System.Drawing.Point(491, 127)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(77, 16)
        Me.lblTax.TabIndex = 611
        Me.lblTax.Text = "Tax Amount"
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrossTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrossTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotal.ForeColor = System.Drawing.Color.Black
        Me.txtGrossTotal.Location = New System.Drawing.Point(623, 99)
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.Size = New System.Drawing.Size(129, 23)
        Me.txtGrossTotal.TabIndex = 609
        Me.txtGrossTotal.TabStop = False
        Me.txtGrossTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNetAmount.AutoSize = True
        Me.lblNetAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblNetAmount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetAmount.Location = New System.Drawing.Point(491, 192)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(39, 16)
        Me.lblNetAmount.TabIndex = 616
        Me.lblNetAmount.Text = "Total"
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGrandTotal.AutoSize = True
        Me.lblGrandTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblGrandTotal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandTotal.Location = New System.Drawing.Point(491, 102)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(88, 16)
        Me.lblGrandTotal.TabIndex = 608
        Me.lblGrandTotal.Text = "Gross Amount"
        '
        'utpcTerms
        '
        Me.utpcTerms.Controls.Add(Me.grdTerms)
        Me.utpcTerms.Controls.Add(Me.cboTermsName)
        Me.utpcTerms.Controls.Add(Me.lblTermsName)
        Me.utpcTerms.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTerms.Name = "utpcTerms"
        Me.utpcTerms.Size = New System.Drawing.Size(956, 418)
        '
        'grdTerms
        '
        Me.grdTerms.AllowUserToAddRows = False
        Me.grdTerms.AllowUserToDeleteRows = False
        Me.grdTerms.AllowUserToOrderColumns = True
        Me.grdTerms.AllowUserToResizeRows = False
        Me.grdTerms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTerms.BackgroundColor = System.Drawing.Color.White
        Me.grdTerms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTerms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTerms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTerms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdTerms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTerms.EnableHeadersVisualStyles = False
        Me.grdTerms.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTerms.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdTerms.Location = New System.Drawing.Point(33, 59)
        Me.grdTerms.MultiSelect = False
        Me.grdTerms.Name = "grdTerms"
        Me.grdTerms.ReadOnly = True
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTerms.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdTerms.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTerms.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdTerms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTerms.Size = New System.Drawing.Size(900, 319)
        Me.grdTerms.TabIndex = 616
        Me.grdTerms.TabStop = False
        Me.ToolTipQuotation.SetToolTip(Me.grdTerms, "Terms Details")
        '
        'cboTermsName
        '
        Me.cboTermsName.BackColor = System.Drawing.Color.White
        Me.cboTermsName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTermsName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTermsName.ForeColor = System.Drawing.Color.Black
        Me.cboTermsName.FormattingEnabled = True
        Me.cboTermsName.Location = New System.Drawing.Point(173, 29)
        Me.cboTermsName.Name = "cboTermsName"
        Me.cboTermsName.Size = New System.Drawing.Size(320, 24)
        Me.cboTermsName.TabIndex = 13
        Me.ToolTipQuotation.SetToolTip(Me.cboTermsName, "Select Terms")
        '
        'lblTermsName
        '
        Me.lblTermsName.AutoSize = True
        Me.lblTermsName.BackColor = System.Drawing.Color.Transparent
        Me.lblTermsName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTermsName.Location = New System.Drawing.Point(34, 33)
        Me.lblTermsName.Name = "lblTermsName"
        Me.lblTermsName.Size = New System.Drawing.Size(133, 16)
        Me.lblTermsName.TabIndex = 1100
        Me.lblTermsName.Text = "Terms && Conditions *"
        '
        'utpcNotes
        '
        Me.utpcNotes.Controls.Add(Me.lblNotesCountThankYou)
        Me.utpcNotes.Controls.Add(Me.lblNotesCountHeader)
        Me.utpcNotes.Controls.Add(Me.txtThankYouNote)
        Me.utpcNotes.Controls.Add(Me.lblThankYouNote)
        Me.utpcNotes.Controls.Add(Me.txtHeaderNote)
        Me.utpcNotes.Controls.Add(Me.lblHeaderNote)
        Me.utpcNotes.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcNotes.Name = "utpcNotes"
        Me.utpcNotes.Size = New System.Drawing.Size(956, 418)
        '
        'lblNotesCountThankYou
        '
        Me.lblNotesCountThankYou.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCountThankYou.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCountThankYou.Location = New System.Drawing.Point(537, 349)
        Me.lblNotesCountThankYou.Name = "lblNotesCountThankYou"
        Me.lblNotesCountThankYou.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCountThankYou.TabIndex = 1086
        Me.lblNotesCountThankYou.Text = "0/250"
        Me.lblNotesCountThankYou.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNotesCountHeader
        '
        Me.lblNotesCountHeader.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCountHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCountHeader.Location = New System.Drawing.Point(537, 159)
        Me.lblNotesCountHeader.Name = "lblNotesCountHeader"
        Me.lblNotesCountHeader.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCountHeader.TabIndex = 1085
        Me.lblNotesCountHeader.Text = "0/250"
        Me.lblNotesCountHeader.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThankYouNote
        '
        Me.txtThankYouNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtThankYouNote.BackColor = System.Drawing.Color.White
        Me.txtThankYouNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThankYouNote.ForeColor = System.Drawing.Color.Black
        Me.txtThankYouNote.Location = New System.Drawing.Point(38, 255)
        Me.txtThankYouNote.MaxLength = 250
        Me.txtThankYouNote.Multiline = True
        Me.txtThankYouNote.Name = "txtThankYouNote"
        Me.txtThankYouNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtThankYouNote.Size = New System.Drawing.Size(867, 97)
        Me.txtThankYouNote.TabIndex = 1083
        Me.ToolTipQuotation.SetToolTip(Me.txtThankYouNote, "Enter Thank You Note")
        '
        'lblThankYouNote
        '
        Me.lblThankYouNote.AutoSize = True
        Me.lblThankYouNote.BackColor = System.Drawing.Color.Transparent
        Me.lblThankYouNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThankYouNote.Location = New System.Drawing.Point(35, 226)
        Me.lblThankYouNote.Name = "lblThankYouNote"
        Me.lblThankYouNote.Size = New System.Drawing.Size(68, 16)
        Me.lblThankYouNote.TabIndex = 1084
        Me.lblThankYouNote.Text = "Thank You"
        '
        'txtHeaderNote
        '
        Me.txtHeaderNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHeaderNote.BackColor = System.Drawing.Color.White
        Me.txtHeaderNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeaderNote.ForeColor = System.Drawing.Color.Black
        Me.txtHeaderNote.Location = New System.Drawing.Point(38, 65)
        Me.txtHeaderNote.MaxLength = 250
        Me.txtHeaderNote.Multiline = True
        Me.txtHeaderNote.Name = "txtHeaderNote"
        Me.txtHeaderNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHeaderNote.Size = New System.Drawing.Size(867, 97)
        Me.txtHeaderNote.TabIndex = 0
        Me.ToolTipQuotation.SetToolTip(Me.txtHeaderNote, "Enter Header Note")
        '
        'lblHeaderNote
        '
        Me.lblHeaderNote.AutoSize = True
        Me.lblHeaderNote.BackColor = System.Drawing.Color.Transparent
        Me.lblHeaderNote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderNote.Location = New System.Drawing.Point(35, 36)
        Me.lblHeaderNote.Name = "lblHeaderNote"
        Me.lblHeaderNote.Size = New System.Drawing.Size(49, 16)
        Me.lblHeaderNote.TabIndex = 1082
        Me.lblHeaderNote.Text = "Header"
        '
        'btnTermConds
        '
        Me.btnTermConds.AutoSize = True
        Me.btnTermConds.BackColor = System.Drawing.Color.Red
        Me.btnTermConds.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnTermConds.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnTermConds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTermConds.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTermConds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnTermConds.Location = New System.Drawing.Point(270, 226)
        Me.btnTermConds.Name = "btnTermConds"
        Me.btnTermConds.Size = New System.Drawing.Size(187, 28)
        Me.btnTermConds.TabIndex = 614
        Me.btnTermConds.Text = "Terms && Conditions"
        Me.btnTermConds.UseVisualStyleBackColor = False
        Me.btnTermConds.Visible = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnMainDelete, Me.tsbFilter, Me.btnShowSearch, Me.tsddbPrint, Me.tsddbMore, Me.btnPrint, Me.btnClose, Me.tspIcon, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 28
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(56, 42)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(57, 40)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnMainDelete
        '
        Me.btnMainDelete.Image = My.Resources.Resources.Delete2018
        Me.btnMainDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMainDelete.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnMainDelete.Name = "btnMainDelete"
        Me.btnMainDelete.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnMainDelete.Size = New System.Drawing.Size(67, 40)
        Me.btnMainDelete.Text = "Delete"
        Me.btnMainDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.tsbFilter.ShowDropDownArrow = False
        Me.tsbFilter.Size = New System.Drawing.Size(85, 40)
        Me.tsbFilter.Text = "Date filter"
        Me.tsbFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFilter.ToolTipText = "Date filter (Ctrl D)"
        '
        'Cmsquickdates
        '
        Me.Cmsquickdates.BackColor = System.Drawing.Color.White
        Me.Cmsquickdates.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPrevious, Me.tsmiCurrent, Me.tsmiNext, Me.tsmiFinancialYear, Me.tsmiAll, Me.tsmiCustom})
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.Cmsquickdates.OwnerItem = Me.tsbFilter
        Me.Cmsquickdates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Cmsquickdates.Size = New System.Drawing.Size(157, 136)
        '
        'tsmiPrevious
        '
        Me.tsmiPrevious.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPreWeek, Me.tsmiPreMonth, Me.tsmiPreYear})
        Me.tsmiPrevious.ForeColor = System.Drawing.Color.Black
        Me.tsmiPrevious.Name = "tsmiPrevious"
        Me.tsmiPrevious.Size = New System.Drawing.Size(156, 22)
        Me.tsmiPrevious.Text = "Previous"
        '
        'tsmiPreWeek
        '
        Me.tsmiPreWeek.BackColor = System.Drawing.Color.White
        Me.tsmiPreWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiPreWeek.Name = "tsmiPreWeek"
        Me.tsmiPreWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiPreWeek.Text = "Week"
        '
        'tsmiPreMonth
        '
        Me.tsmiPreMonth.BackColor = System.Drawing.Color.White
        Me.tsmiPreMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiPreMonth.Name = "tsmiPreMonth"
        Me.tsmiPreMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiPreMonth.Text = "Month"
        '
        'tsmiPreYear
        '
        Me.tsmiPreYear.BackColor = System.Drawing.Color.White
        Me.tsmiPreYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiPreYear.Name = "tsmiPreYear"
        Me.tsmiPreYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiPreYear.Text = "Year"
        '
        'tsmiCurrent
        '
        Me.tsmiCurrent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurToday, Me.tsmiCurWeek, Me.tsmiCurMonth, Me.tsmiCurYear})
        Me.tsmiCurrent.ForeColor = System.Drawing.Color.Black
        Me.tsmiCurrent.Name = "tsmiCurrent"
        Me.tsmiCurrent.Size = New System.Drawing.Size(156, 22)
        Me.tsmiCurrent.Text = "Current"
        '
        'tsmiCurToday
        '
        Me.tsmiCurToday.BackColor = System.Drawing.Color.White
        Me.tsmiCurToday.ForeColor = System.Drawing.Color.Black
        Me.tsmiCurToday.Name = "tsmiCurToday"
        Me.tsmiCurToday.Size = New System.Drawing.Size(111, 22)
        Me.tsmiCurToday.Text = "Today"
        '
        'tsmiCurWeek
        '
        Me.tsmiCurWeek.BackColor = System.Drawing.Color.White
        Me.tsmiCurWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiCurWeek.Name = "tsmiCurWeek"
        Me.tsmiCurWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiCurWeek.Text = "Week"
        '
        'tsmiCurMonth
        '
        Me.tsmiCurMonth.BackColor = System.Drawing.Color.White
        Me.tsmiCurMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiCurMonth.Name = "tsmiCurMonth"
        Me.tsmiCurMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiCurMonth.Text = "Month"
        '
        'tsmiCurYear
        '
        Me.tsmiCurYear.BackColor = System.Drawing.Color.White
        Me.tsmiCurYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiCurYear.Name = "tsmiCurYear"
        Me.tsmiCurYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiCurYear.Text = "Year"
        '
        'tsmiNext
        '
        Me.tsmiNext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNextWeek, Me.tsmiNextMonth, Me.tsmiNextYear})
        Me.tsmiNext.ForeColor = System.Drawing.Color.Black
        Me.tsmiNext.Name = "tsmiNext"
        Me.tsmiNext.Size = New System.Drawing.Size(156, 22)
        Me.tsmiNext.Text = "Next"
        '
        'tsmiNextWeek
        '
        Me.tsmiNextWeek.BackColor = System.Drawing.Color.White
        Me.tsmiNextWeek.ForeColor = System.Drawing.Color.Black
        Me.tsmiNextWeek.Name = "tsmiNextWeek"
        Me.tsmiNextWeek.Size = New System.Drawing.Size(111, 22)
        Me.tsmiNextWeek.Text = "Week"
        '
        'tsmiNextMonth
        '
        Me.tsmiNextMonth.BackColor = System.Drawing.Color.White
        Me.tsmiNextMonth.ForeColor = System.Drawing.Color.Black
        Me.tsmiNextMonth.Name = "tsmiNextMonth"
        Me.tsmiNextMonth.Size = New System.Drawing.Size(111, 22)
        Me.tsmiNextMonth.Text = "Month"
        '
        'tsmiNextYear
        '
        Me.tsmiNextYear.BackColor = System.Drawing.Color.White
        Me.tsmiNextYear.ForeColor = System.Drawing.Color.Black
        Me.tsmiNextYear.Name = "tsmiNextYear"
        Me.tsmiNextYear.Size = New System.Drawing.Size(111, 22)
        Me.tsmiNextYear.Text = "Year"
        '
        'tsmiFinancialYear
        '
        Me.tsmiFinancialYear.BackColor = System.Drawing.Color.White
        Me.tsmiFinancialYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinanPrevious, Me.tsmiFinanCurrent, Me.tsmiFinanNext})
        Me.tsmiFinancialYear.Name = "tsmiFinancialYear"
        Me.tsmiFinancialYear.Size = New System.Drawing.Size(156, 22)
        Me.tsmiFinancialYear.Text = "Financial Year"
        '
        'tsmiFinanPrevious
        '
        Me.tsmiFinanPrevious.BackColor = System.Drawing.Color.White
        Me.tsmiFinanPrevious.Name = "tsmiFinanPrevious"
        Me.tsmiFinanPrevious.Size = New System.Drawing.Size(124, 22)
        Me.tsmiFinanPrevious.Text = "Previous"
        '
        'tsmiFinanCurrent
        '
        Me.tsmiFinanCurrent.BackColor = System.Drawing.Color.White
        Me.tsmiFinanCurrent.Name = "tsmiFinanCurrent"
        Me.tsmiFinanCurrent.Size = New System.Drawing.Size(124, 22)
        Me.tsmiFinanCurrent.Text = "Current"
        '
        'tsmiFinanNext
        '
        Me.tsmiFinanNext.BackColor = System.Drawing.Color.White
        Me.tsmiFinanNext.Name = "tsmiFinanNext"
        Me.tsmiFinanNext.Size = New System.Drawing.Size(124, 22)
        Me.tsmiFinanNext.Text = "Next"
        '
        'tsmiAll
        '
        Me.tsmiAll.BackColor = System.Drawing.Color.White
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Size = New System.Drawing.Size(156, 22)
        Me.tsmiAll.Text = "All"
        '
        'tsmiCustom
        '
        Me.tsmiCustom.BackColor = System.Drawing.Color.White
        Me.tsmiCustom.Name = "tsmiCustom"
        Me.tsmiCustom.Size = New System.Drawing.Size(156, 22)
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
        '
        'tsddbPrint
        '
        Me.tsddbPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPlainPaper, Me.tsmiLetterHead})
        Me.tsddbPrint.Image = My.Resources.Resources.Print2018
        Me.tsddbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbPrint.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsddbPrint.Name = "tsddbPrint"
        Me.tsddbPrint.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsddbPrint.Size = New System.Drawing.Size(65, 40)
        Me.tsddbPrint.Text = "Print"
        Me.tsddbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiPlainPaper
        '
        Me.tsmiPlainPaper.BackColor = System.Drawing.Color.White
        Me.tsmiPlainPaper.ForeColor = System.Drawing.Color.Black
        Me.tsmiPlainPaper.Name = "tsmiPlainPaper"
        Me.tsmiPlainPaper.Size = New System.Drawing.Size(140, 22)
        Me.tsmiPlainPaper.Text = "Plain Paper"
        '
        'tsmiLetterHead
        '
        Me.tsmiLetterHead.BackColor = System.Drawing.Color.White
        Me.tsmiLetterHead.ForeColor = System.Drawing.Color.Black
        Me.tsmiLetterHead.Name = "tsmiLetterHead"
        Me.tsmiLetterHead.Size = New System.Drawing.Size(140, 22)
        Me.tsmiLetterHead.Text = "Letter Head"
        '
        'tsddbMore
        '
        Me.tsddbMore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCreateCopy, Me.tsmiReverseCalculator})
        Me.tsddbMore.Image = My.Resources.Resources.options2018
        Me.tsddbMore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbMore.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsddbMore.Name = "tsddbMore"
        Me.tsddbMore.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsddbMore.ShowDropDownArrow = False
        Me.tsddbMore.Size = New System.Drawing.Size(58, 40)
        Me.tsddbMore.Text = "More"
        Me.tsddbMore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiCreateCopy
        '
        Me.tsmiCreateCopy.BackColor = System.Drawing.Color.White
        Me.tsmiCreateCopy.ForeColor = System.Drawing.Color.Black
        Me.tsmiCreateCopy.Name = "tsmiCreateCopy"
        Me.tsmiCreateCopy.Size = New System.Drawing.Size(173, 22)
        Me.tsmiCreateCopy.Text = "Create Copy"
        Me.tsmiCreateCopy.ToolTipText = "create copy"
        '
        'tsmiReverseCalculator
        '
        Me.tsmiReverseCalculator.BackColor = System.Drawing.Color.White
        Me.tsmiReverseCalculator.ForeColor = System.Drawing.Color.Black
        Me.tsmiReverseCalculator.Name = "tsmiReverseCalculator"
        Me.tsmiReverseCalculator.Size = New System.Drawing.Size(173, 22)
        Me.tsmiReverseCalculator.Text = "Reverse Calculator"
        Me.tsmiReverseCalculator.ToolTipText = "Reverse Calculator"
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.Print2018
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnPrint.Size = New System.Drawing.Size(56, 40)
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btnClose.ToolTipText = "Close"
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
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(83, 40)
        Me.tsptitle.Text = "Quotation"
        '
        'utcQuotation
        '
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.utcQuotation.ActiveTabAppearance = Appearance12
        Me.utcQuotation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.utcQuotation.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.White
        Me.utcQuotation.ClientAreaAppearance = Appearance14
        Me.utcQuotation.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcQuotation.Controls.Add(Me.utpcGeneral)
        Me.utcQuotation.Controls.Add(Me.utpcProducts)
        Me.utcQuotation.Controls.Add(Me.utpcTerms)
        Me.utcQuotation.Controls.Add(Me.utpcTax)
        Me.utcQuotation.Controls.Add(Me.utpcNotes)
        Appearance5.BorderColor = System.Drawing.Color.Gainsboro
        Me.utcQuotation.HotTrackAppearance = Appearance5
        Me.utcQuotation.Location = New System.Drawing.Point(31, 274)
        Me.utcQuotation.Name = "utcQuotation"
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.utcQuotation.SelectedTabAppearance = Appearance6
        Me.utcQuotation.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcQuotation.Size = New System.Drawing.Size(958, 445)
        Me.utcQuotation.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance7.BackColor = System.Drawing.Color.White
        Me.utcQuotation.TabHeaderAreaAppearance = Appearance7
        Me.utcQuotation.TabIndex = 1138
        Me.utcQuotation.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcQuotation.TabPadding = New System.Drawing.Size(3, 3)
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "QuotGeneral"
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "General"
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "Products"
        UltraTab2.TabPage = Me.utpcProducts
        UltraTab2.Text = "Products"
        UltraTab3.FixedWidth = 125
        UltraTab3.Key = "Tax"
        UltraTab3.TabPage = Me.utpcTax
        UltraTab3.Text = "Tax"
        UltraTab5.FixedWidth = 125
        UltraTab5.Key = "Terms"
        UltraTab5.TabPage = Me.utpcTerms
        UltraTab5.Text = "Terms"
        UltraTab4.FixedWidth = 125
        UltraTab4.Key = "Notes"
        UltraTab4.TabPage = Me.utpcNotes
        UltraTab4.Text = "Notes"
        Me.utcQuotation.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab5, UltraTab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 418)
        '
        'grdQuotation
        '
        Me.grdQuotation.AllowUserToAddRows = False
        Me.grdQuotation.AllowUserToDeleteRows = False
        Me.grdQuotation.AllowUserToOrderColumns = True
        Me.grdQuotation.AllowUserToResizeRows = False
        Me.grdQuotation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdQuotation.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdQuotation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotation.EnableHeadersVisualStyles = False
        Me.grdQuotation.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdQuotation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdQuotation.Location = New System.Drawing.Point(31, 78)
        Me.grdQuotation.MultiSelect = False
        Me.grdQuotation.Name = "grdQuotation"
        Me.grdQuotation.ReadOnly = True
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdQuotation.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdQuotation.RowHeadersVisible = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.grdQuotation.RowTemplate.Height = 20
        Me.grdQuotation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotation.Size = New System.Drawing.Size(958, 142)
        Me.grdQuotation.TabIndex = 1137
        Me.grdQuotation.TabStop = False
        '
        'ultraSearchBox
        '
        Me.ultraSearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.FontData.SizeInPoints = 12.0!
        Me.ultraSearchBox.Appearance = Appearance8
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ultraSearchBox.ContentAreaAppearance = Appearance2
        Me.ultraSearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultraSearchBox.ExpandedSize = New System.Drawing.Size(490, 184)
        Me.ultraSearchBox.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.ultraSearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.ultraSearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.Black
        Me.ultraSearchBox.HeaderAppearance = Appearance22
        Me.ultraSearchBox.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.ultraSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderCollapsedAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance19.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderExpandedAppearance = Appearance19
        Appearance20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ultraSearchBox.HeaderHotTrackingAppearance = Appearance20
        Me.ultraSearchBox.Location = New System.Drawing.Point(447, 12)
        Me.ultraSearchBox.Name = "ultraSearchBox"
        Me.ultraSearchBox.Size = New System.Drawing.Size(490, 184)
        Me.ultraSearchBox.TabIndex = 1139
        Me.ultraSearchBox.Text = "Search"
        Me.ultraSearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultraSearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultraSearchBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.ultraSearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchBy)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchBy2)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSerach)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSCustomerName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSCustomerName)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(484, 155)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(439, 3)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 56
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'lblSearchBy
        '
        Me.lblSearchBy.AutoSize = True
        Me.lblSearchBy.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchBy.ForeColor = System.Drawing.Color.Black
        Me.lblSearchBy.Location = New System.Drawing.Point(14, 42)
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
        Me.lblSearchBy2.Location = New System.Drawing.Point(14, 75)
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
        Me.txtSearchValue.Location = New System.Drawing.Point(261, 41)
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
        Me.cboSearchValue.Location = New System.Drawing.Point(261, 71)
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
        Me.cboSearchCombo.Location = New System.Drawing.Point(98, 71)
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
        Me.cboSearchText.Location = New System.Drawing.Point(98, 41)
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
        Me.btnShowAll.Location = New System.Drawing.Point(17, 110)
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
        Me.btnSerach.Location = New System.Drawing.Point(348, 110)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 28)
        Me.btnSerach.TabIndex = 14
        Me.btnSerach.Text = "Search"
        Me.btnSerach.UseVisualStyleBackColor = False
        '
        'txtSCustomerName
        '
        Me.txtSCustomerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSCustomerName.ForeColor = System.Drawing.Color.Black
        Me.txtSCustomerName.Location = New System.Drawing.Point(98, 12)
        Me.txtSCustomerName.Name = "txtSCustomerName"
        Me.txtSCustomerName.Size = New System.Drawing.Size(325, 23)
        Me.txtSCustomerName.TabIndex = 12
        '
        'lblSCustomerName
        '
        Me.lblSCustomerName.AutoSize = True
        Me.lblSCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustomerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCustomerName.Location = New System.Drawing.Point(15, 12)
        Me.lblSCustomerName.Name = "lblSCustomerName"
        Me.lblSCustomerName.Size = New System.Drawing.Size(41, 16)
        Me.lblSCustomerName.TabIndex = 1
        Me.lblSCustomerName.Text = "Name"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'lblTrialentry
        '
        Me.lblTrialentry.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTrialentry.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialentry.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialentry.ForeColor = System.Drawing.Color.Red
        Me.lblTrialentry.Location = New System.Drawing.Point(343, 59)
        Me.lblTrialentry.Name = "lblTrialentry"
        Me.lblTrialentry.Size = New System.Drawing.Size(646, 16)
        Me.lblTrialentry.TabIndex = 66470
        Me.lblTrialentry.Text = "25 Trial Entries."
        Me.lblTrialentry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialentry.Visible = False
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
        'uegbDateFilter
        '
        Me.uegbDateFilter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.FontData.SizeInPoints = 12.0!
        Me.uegbDateFilter.Appearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.uegbDateFilter.ContentAreaAppearance = Appearance10
        Me.uegbDateFilter.Controls.Add(Me.UltraExpandableGroupBoxPanel3)
        Me.uegbDateFilter.ExpandedSize = New System.Drawing.Size(522, 176)
        Me.uegbDateFilter.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.uegbDateFilter.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.uegbDateFilter.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Me.uegbDateFilter.ForeColor = System.Drawing.Color.Black
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.uegbDateFilter.HeaderAppearance = Appearance11
        Me.uegbDateFilter.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbDateFilter.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.White
        Me.uegbDateFilter.HeaderCollapsedAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.ForeColor = System.Drawing.Color.White
        Me.uegbDateFilter.HeaderExpandedAppearance = Appearance16
        Appearance17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.uegbDateFilter.HeaderHotTrackingAppearance = Appearance17
        Me.uegbDateFilter.Location = New System.Drawing.Point(375, 202)
        Me.uegbDateFilter.Name = "uegbDateFilter"
        Me.uegbDateFilter.Size = New System.Drawing.Size(522, 176)
        Me.uegbDateFilter.TabIndex = 66479
        Me.uegbDateFilter.Text = "Custom Date Filter"
        Me.uegbDateFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbDateFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbDateFilter.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.uegbDateFilter.Visible = False
        '
        'UltraExpandableGroupBoxPanel3
        '
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnCloseFilter)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.txtDateFilterName)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblDateFilterName)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpToDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnFilter)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblFromDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnDateFilterSearch)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.dtpFromDate)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblToDate)
        Me.UltraExpandableGroupBoxPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel3.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel3.Name = "UltraExpandableGroupBoxPanel3"
        Me.UltraExpandableGroupBoxPanel3.Size = New System.Drawing.Size(516, 147)
        Me.UltraExpandableGroupBoxPanel3.TabIndex = 0
        '
        'btnCloseFilter
        '
        Me.btnCloseFilter.AutoSize = True
        Me.btnCloseFilter.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseFilter.FlatAppearance.BorderSize = 0
        Me.btnCloseFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnCloseFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseFilter.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnCloseFilter.ForeColor = System.Drawing.Color.Black
        Me.btnCloseFilter.Location = New System.Drawing.Point(476, 7)
        Me.btnCloseFilter.Name = "btnCloseFilter"
        Me.btnCloseFilter.Size = New System.Drawing.Size(35, 29)
        Me.btnCloseFilter.TabIndex = 1092
        Me.btnCloseFilter.Text = "r"
        Me.btnCloseFilter.UseVisualStyleBackColor = False
        '
        'txtDateFilterName
        '
        Me.txtDateFilterName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateFilterName.ForeColor = System.Drawing.Color.Black
        Me.txtDateFilterName.Location = New System.Drawing.Point(133, 54)
        Me.txtDateFilterName.Name = "txtDateFilterName"
        Me.txtDateFilterName.Size = New System.Drawing.Size(333, 23)
        Me.txtDateFilterName.TabIndex = 40
        '
        'lblDateFilterName
        '
        Me.lblDateFilterName.AutoSize = True
        Me.lblDateFilterName.BackColor = System.Drawing.Color.Transparent
        Me.lblDateFilterName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateFilterName.Location = New System.Drawing.Point(18, 57)
        Me.lblDateFilterName.Name = "lblDateFilterName"
        Me.lblDateFilterName.Size = New System.Drawing.Size(44, 16)
        Me.lblDateFilterName.TabIndex = 39
        Me.lblDateFilterName.Text = "Name"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(288, 14)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(119, 23)
        Me.dtpToDate.TabIndex = 33
        '
        'btnFilter
        '
        Me.btnFilter.AutoSize = True
        Me.btnFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnFilter.FlatAppearance.BorderSize = 0
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFilter.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnFilter.ForeColor = System.Drawing.Color.White
        Me.btnFilter.Location = New System.Drawing.Point(359, 100)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(102, 26)
        Me.btnFilter.TabIndex = 35
        Me.btnFilter.Text = "Filter"
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.BackColor = System.Drawing.Color.Transparent
        Me.lblFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromDate.Location = New System.Drawing.Point(17, 17)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(109, 16)
        Me.lblFromDate.TabIndex = 37
        Me.lblFromDate.Text = "Quotation Date"
        '
        'btnDateFilterSearch
        '
        Me.btnDateFilterSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.btnDateFilterSearch.ContextMenuStrip = Me.cmsQuickDateQ
        Me.btnDateFilterSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnDateFilterSearch.FlatAppearance.BorderSize = 0
        Me.btnDateFilterSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnDateFilterSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDateFilterSearch.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateFilterSearch.ForeColor = System.Drawing.Color.Black
        Me.btnDateFilterSearch.Location = New System.Drawing.Point(424, 13)
        Me.btnDateFilterSearch.Name = "btnDateFilterSearch"
        Me.btnDateFilterSearch.Size = New System.Drawing.Size(37, 25)
        Me.btnDateFilterSearch.TabIndex = 34
        Me.btnDateFilterSearch.Text = "Q"
        Me.btnDateFilterSearch.UseVisualStyleBackColor = False
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(133, 14)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(124, 23)
        Me.dtpFromDate.TabIndex = 32
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.BackColor = System.Drawing.Color.Transparent
        Me.lblToDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDate.Location = New System.Drawing.Point(263, 18)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(24, 16)
        Me.lblToDate.TabIndex = 38
        Me.lblToDate.Text = "To"
        '
        'lblQuotationList
        '
        Me.lblQuotationList.AutoSize = True
        Me.lblQuotationList.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotationList.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotationList.Location = New System.Drawing.Point(30, 58)
        Me.lblQuotationList.Name = "lblQuotationList"
        Me.lblQuotationList.Size = New System.Drawing.Size(110, 18)
        Me.lblQuotationList.TabIndex = 66480
        Me.lblQuotationList.Text = "Quotation list"
        '
        'frmQuotation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblQuotationList)
        Me.Controls.Add(Me.uegbDateFilter)
        Me.Controls.Add(Me.ultraSearchBox)
        Me.Controls.Add(Me.utcQuotation)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblTrialentry)
        Me.Controls.Add(Me.grdQuotation)
        Me.Controls.Add(Me.btnTermConds)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmQuotation"
        Me.Text = "Quotation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcProducts.ResumeLayout(False)
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsProducts.ResumeLayout(False)
        Me.utpcTax.ResumeLayout(False)
        Me.utpcTax.PerformLayout()
        Me.cmsTax.ResumeLayout(False)
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTerms.ResumeLayout(False)
        Me.utpcTerms.PerformLayout()
        CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcNotes.ResumeLayout(False)
        Me.utpcNotes.PerformLayout()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.Cmsquickdates.ResumeLayout(False)
        CType(Me.utcQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcQuotation.ResumeLayout(False)
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraSearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsQuickDateQ.ResumeLayout(False)
        CType(Me.uegbDateFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbDateFilter.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel3.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
