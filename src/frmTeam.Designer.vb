Partial Class frmTeam
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.btnRefreshType = New System.Windows.Forms.Button()
        Me.lblType = New System.Windows.Forms.Label()
        Me.btnAddType = New System.Windows.Forms.Button()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.lblCreatedOn = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnEmployeeRefresh = New System.Windows.Forms.Button()
        Me.dtpCreatedOn = New System.Windows.Forms.DateTimePicker()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuTeam = New System.Windows.Forms.Button()
        Me.cmsTeamMember = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdTeamMember = New System.Windows.Forms.DataGridView()
        Me.utpcTeamProducts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkShowAllProducts = New System.Windows.Forms.CheckBox()
        Me.btnMnuProducts = New System.Windows.Forms.Button()
        Me.cmsTeamProducts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTeamProductAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamProductEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamProductDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblProductDetails = New System.Windows.Forms.Label()
        Me.grdProducts = New System.Windows.Forms.DataGridView()
        Me.utpcTeamBrands = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkShowAllBrands = New System.Windows.Forms.CheckBox()
        Me.btnMnuBrand = New System.Windows.Forms.Button()
        Me.cmsTeamBrands = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTeamBrandAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamBrandEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamBrandDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblBrandDetails = New System.Windows.Forms.Label()
        Me.grdBrands = New System.Windows.Forms.DataGridView()
        Me.utpcTeamReportTitle = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnCopyFromCp = New System.Windows.Forms.Button()
        Me.lblReportTaxNo = New System.Windows.Forms.Label()
        Me.txtReportTaxNo = New System.Windows.Forms.TextBox()
        Me.lblReportContact = New System.Windows.Forms.Label()
        Me.txtReportContact = New System.Windows.Forms.TextBox()
        Me.lblReportAddress = New System.Windows.Forms.Label()
        Me.txtReportAddress = New System.Windows.Forms.TextBox()
        Me.lblReportName = New System.Windows.Forms.Label()
        Me.txtReportName = New System.Windows.Forms.TextBox()
        Me.chkControlPanel = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotesCount = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.grdTeam = New System.Windows.Forms.DataGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.tsddbTeamOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiTeamActivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamDeactivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.dtpSCreatedOn = New System.Windows.Forms.DateTimePicker()
        Me.lblScreatedon = New System.Windows.Forms.Label()
        Me.btnSearchAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cboSOwnerName = New System.Windows.Forms.ComboBox()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.lblOwnerName = New System.Windows.Forms.Label()
        Me.lblTeamName = New System.Windows.Forms.Label()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblTeamGridLabel = New System.Windows.Forms.Label()
        Me.utpcGeneral.SuspendLayout()
        Me.utpcTeam.SuspendLayout()
        Me.cmsTeamMember.SuspendLayout()
        CType(Me.grdTeamMember, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTeamProducts.SuspendLayout()
        Me.cmsTeamProducts.SuspendLayout()
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTeamBrands.SuspendLayout()
        Me.cmsTeamBrands.SuspendLayout()
        CType(Me.grdBrands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTeamReportTitle.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeam.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.cboType)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshType)
        Me.utpcGeneral.Controls.Add(Me.lblType)
        Me.utpcGeneral.Controls.Add(Me.btnAddType)
        Me.utpcGeneral.Controls.Add(Me.chkIsActive)
        Me.utpcGeneral.Controls.Add(Me.lblCreatedOn)
        Me.utpcGeneral.Controls.Add(Me.cboOwner)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.btnEmployeeRefresh)
        Me.utpcGeneral.Controls.Add(Me.dtpCreatedOn)
        Me.utpcGeneral.Controls.Add(Me.lblOwner)
        Me.utpcGeneral.Controls.Add(Me.txtTeamName)
        Me.utpcGeneral.Controls.Add(Me.btnAddEmployee)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 24)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(956, 395)
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.Color.White
        Me.cboType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.ForeColor = System.Drawing.Color.Black
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(131, 103)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(239, 24)
        Me.cboType.TabIndex = 3
        Me.tooltip.SetToolTip(Me.cboType, "Select Type")
        '
        'btnRefreshType
        '
        Me.btnRefreshType.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshType.FlatAppearance.BorderSize = 0
        Me.btnRefreshType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshType.Location = New System.Drawing.Point(407, 107)
        Me.btnRefreshType.Name = "btnRefreshType"
        Me.btnRefreshType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshType.TabIndex = 5
        Me.tooltip.SetToolTip(Me.btnRefreshType, "Refresh Type")
        Me.btnRefreshType.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(41, 106)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(36, 16)
        Me.lblType.TabIndex = 19
        Me.lblType.Text = "Type"
        '
        'btnAddType
        '
        Me.btnAddType.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddType.FlatAppearance.BorderSize = 0
        Me.btnAddType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddType.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddType.ForeColor = System.Drawing.Color.Black
        Me.btnAddType.Location = New System.Drawing.Point(379, 107)
        Me.btnAddType.Name = "btnAddType"
        Me.btnAddType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddType.TabIndex = 4
        Me.tooltip.SetToolTip(Me.btnAddType, "Add Type")
        Me.btnAddType.UseVisualStyleBackColor = True
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(41, 176)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(104, 25)
        Me.chkIsActive.TabIndex = 10
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'lblCreatedOn
        '
        Me.lblCreatedOn.AutoSize = True
        Me.lblCreatedOn.BackColor = System.Drawing.Color.Transparent
        Me.lblCreatedOn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreatedOn.Location = New System.Drawing.Point(40, 49)
        Me.lblCreatedOn.Name = "lblCreatedOn"
        Me.lblCreatedOn.Size = New System.Drawing.Size(73, 16)
        Me.lblCreatedOn.TabIndex = 14
        Me.lblCreatedOn.Text = "Created On"
        '
        'cboOwner
        '
        Me.cboOwner.BackColor = System.Drawing.Color.White
        Me.cboOwner.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOwner.ForeColor = System.Drawing.Color.Black
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(131, 133)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(239, 24)
        Me.cboOwner.TabIndex = 6
        Me.tooltip.SetToolTip(Me.cboOwner, "Select Owner Of Team")
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(41, 77)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(53, 16)
        Me.lblName.TabIndex = 12
        Me.lblName.Text = "Name *"
        '
        'btnEmployeeRefresh
        '
        Me.btnEmployeeRefresh.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnEmployeeRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmployeeRefresh.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEmployeeRefresh.FlatAppearance.BorderSize = 0
        Me.btnEmployeeRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnEmployeeRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmployeeRefresh.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnEmployeeRefresh.Location = New System.Drawing.Point(407, 137)
        Me.btnEmployeeRefresh.Name = "btnEmployeeRefresh"
        Me.btnEmployeeRefresh.Size = New System.Drawing.Size(16, 16)
        Me.btnEmployeeRefresh.TabIndex = 8
        Me.tooltip.SetToolTip(Me.btnEmployeeRefresh, "Refresh Employee List")
        Me.btnEmployeeRefresh.UseVisualStyleBackColor = True
        '
        'dtpCreatedOn
        '
        Me.dtpCreatedOn.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpCreatedOn.CustomFormat = ""
        Me.dtpCreatedOn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCreatedOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCreatedOn.Location = New System.Drawing.Point(131, 45)
        Me.dtpCreatedOn.Name = "dtpCreatedOn"
        Me.dtpCreatedOn.Size = New System.Drawing.Size(104, 23)
        Me.dtpCreatedOn.TabIndex = 1
        Me.tooltip.SetToolTip(Me.dtpCreatedOn, "Enter Created On Date")
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.BackColor = System.Drawing.Color.Transparent
        Me.lblOwner.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner.Location = New System.Drawing.Point(41, 137)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(58, 16)
        Me.lblOwner.TabIndex = 13
        Me.lblOwner.Text = "Owner *"
        '
        'txtTeamName
        '
        Me.txtTeamName.BackColor = System.Drawing.Color.White
        Me.txtTeamName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeamName.ForeColor = System.Drawing.Color.Black
        Me.txtTeamName.Location = New System.Drawing.Point(131, 74)
        Me.txtTeamName.MaxLength = 50
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(301, 23)
        Me.txtTeamName.TabIndex = 2
        Me.tooltip.SetToolTip(Me.txtTeamName, "Enter Name")
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddEmployee.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddEmployee.FlatAppearance.BorderSize = 0
        Me.btnAddEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddEmployee.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddEmployee.ForeColor = System.Drawing.Color.Black
        Me.btnAddEmployee.Location = New System.Drawing.Point(379, 137)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(16, 16)
        Me.btnAddEmployee.TabIndex = 7
        Me.tooltip.SetToolTip(Me.btnAddEmployee, "Add Employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'utpcTeam
        '
        Me.utpcTeam.Controls.Add(Me.btnmnuTeam)
        Me.utpcTeam.Controls.Add(Me.Label1)
        Me.utpcTeam.Controls.Add(Me.grdTeamMember)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(956, 395)
        '
        'btnmnuTeam
        '
        Me.btnmnuTeam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnmnuTeam.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuTeam.ContextMenuStrip = Me.cmsTeamMember
        Me.btnmnuTeam.FlatAppearance.BorderSize = 0
        Me.btnmnuTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnmnuTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmnuTeam.ForeColor = System.Drawing.Color.Black
        Me.btnmnuTeam.Location = New System.Drawing.Point(907, 41)
        Me.btnmnuTeam.Name = "btnmnuTeam"
        Me.btnmnuTeam.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuTeam.TabIndex = 39
        Me.tooltip.SetToolTip(Me.btnmnuTeam, "Employee (Ctrl +)")
        Me.btnmnuTeam.UseVisualStyleBackColor = True
        '
        'cmsTeamMember
        '
        Me.cmsTeamMember.BackColor = System.Drawing.Color.White
        Me.cmsTeamMember.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmDelete})
        Me.cmsTeamMember.Name = "cmsTeamMember"
        Me.cmsTeamMember.Size = New System.Drawing.Size(111, 48)
        '
        'tsmAdd
        '
        Me.tsmAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Size = New System.Drawing.Size(110, 22)
        Me.tsmAdd.Text = "Add"
        Me.tsmAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmDelete
        '
        Me.tsmDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Size = New System.Drawing.Size(110, 22)
        Me.tsmDelete.Text = "Delete"
        Me.tsmDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(17, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 18)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Team Member Details"
        '
        'grdTeamMember
        '
        Me.grdTeamMember.AllowUserToAddRows = False
        Me.grdTeamMember.AllowUserToDeleteRows = False
        Me.grdTeamMember.AllowUserToOrderColumns = True
        Me.grdTeamMember.AllowUserToResizeColumns = False
        Me.grdTeamMember.AllowUserToResizeRows = False
        Me.grdTeamMember.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTeamMember.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdTeamMember.BackgroundColor = System.Drawing.Color.White
        Me.grdTeamMember.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTeamMember.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTeamMember.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTeamMember.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdTeamMember.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTeamMember.EnableHeadersVisualStyles = False
        Me.grdTeamMember.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTeamMember.Location = New System.Drawing.Point(20, 73)
        Me.grdTeamMember.MultiSelect = False
        Me.grdTeamMember.Name = "grdTeamMember"
        Me.grdTeamMember.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTeamMember.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTeamMember.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTeamMember.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTeamMember.RowTemplate.Height = 20
        Me.grdTeamMember.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTeamMember.Size = New System.Drawing.Size(911, 301)
        Me.grdTeamMember.TabIndex = 5
        Me.grdTeamMember.TabStop = False
        '
        'utpcTeamProducts
        '
        Me.utpcTeamProducts.Controls.Add(Me.chkShowAllProducts)
        Me.utpcTeamProducts.Controls.Add(Me.btnMnuProducts)
        Me.utpcTeamProducts.Controls.Add(Me.lblProductDetails)
        Me.utpcTeamProducts.Controls.Add(Me.grdProducts)
        Me.utpcTeamProducts.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeamProducts.Name = "utpcTeamProducts"
        Me.utpcTeamProducts.Size = New System.Drawing.Size(956, 395)
        '
        'chkShowAllProducts
        '
        Me.chkShowAllProducts.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAllProducts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAllProducts.ForeColor = System.Drawing.Color.Black
        Me.chkShowAllProducts.Location = New System.Drawing.Point(181, 18)
        Me.chkShowAllProducts.Name = "chkShowAllProducts"
        Me.chkShowAllProducts.Size = New System.Drawing.Size(80, 25)
        Me.chkShowAllProducts.TabIndex = 43
        Me.chkShowAllProducts.Text = "Show All"
        Me.chkShowAllProducts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tooltip.SetToolTip(Me.chkShowAllProducts, "Show All Products")
        Me.chkShowAllProducts.UseVisualStyleBackColor = False
        '
        'btnMnuProducts
        '
        Me.btnMnuProducts.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnMnuProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMnuProducts.ContextMenuStrip = Me.cmsTeamProducts
        Me.btnMnuProducts.FlatAppearance.BorderSize = 0
        Me.btnMnuProducts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnMnuProducts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMnuProducts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMnuProducts.ForeColor = System.Drawing.Color.Black
        Me.btnMnuProducts.Location = New System.Drawing.Point(908, 20)
        Me.btnMnuProducts.Name = "btnMnuProducts"
        Me.btnMnuProducts.Size = New System.Drawing.Size(24, 24)
        Me.btnMnuProducts.TabIndex = 42
        Me.tooltip.SetToolTip(Me.btnMnuProducts, "Employee (Ctrl +)")
        Me.btnMnuProducts.UseVisualStyleBackColor = True
        '
        'cmsTeamProducts
        '
        Me.cmsTeamProducts.BackColor = System.Drawing.Color.White
        Me.cmsTeamProducts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTeamProductAdd, Me.tsmiTeamProductEdit, Me.tsmiTeamProductDelete})
        Me.cmsTeamProducts.Name = "cmsTeamMember"
        Me.cmsTeamProducts.Size = New System.Drawing.Size(111, 70)
        '
        'tsmiTeamProductAdd
        '
        Me.tsmiTeamProductAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTeamProductAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTeamProductAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamProductAdd.Name = "tsmiTeamProductAdd"
        Me.tsmiTeamProductAdd.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamProductAdd.Text = "Add"
        Me.tsmiTeamProductAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiTeamProductEdit
        '
        Me.tsmiTeamProductEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiTeamProductEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamProductEdit.Name = "tsmiTeamProductEdit"
        Me.tsmiTeamProductEdit.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamProductEdit.Text = "Edit"
        '
        'tsmiTeamProductDelete
        '
        Me.tsmiTeamProductDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTeamProductDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTeamProductDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamProductDelete.Name = "tsmiTeamProductDelete"
        Me.tsmiTeamProductDelete.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamProductDelete.Text = "Delete"
        Me.tsmiTeamProductDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductDetails
        '
        Me.lblProductDetails.AutoSize = True
        Me.lblProductDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblProductDetails.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblProductDetails.ForeColor = System.Drawing.Color.Black
        Me.lblProductDetails.Location = New System.Drawing.Point(30, 22)
        Me.lblProductDetails.Name = "lblProductDetails"
        Me.lblProductDetails.Size = New System.Drawing.Size(129, 16)
        Me.lblProductDetails.TabIndex = 41
        Me.lblProductDetails.Text = "Team Product details"
        '
        'grdProducts
        '
        Me.grdProducts.AllowUserToAddRows = False
        Me.grdProducts.AllowUserToDeleteRows = False
        Me.grdProducts.AllowUserToOrderColumns = True
        Me.grdProducts.AllowUserToResizeColumns = False
        Me.grdProducts.AllowUserToResizeRows = False
        Me.grdProducts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdProducts.BackgroundColor = System.Drawing.Color.White
        Me.grdProducts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProducts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProducts.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProducts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProducts.EnableHeadersVisualStyles = False
        Me.grdProducts.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdProducts.Location = New System.Drawing.Point(33, 49)
        Me.grdProducts.MultiSelect = False
        Me.grdProducts.Name = "grdProducts"
        Me.grdProducts.ReadOnly = True
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProducts.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdProducts.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProducts.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdProducts.RowTemplate.Height = 20
        Me.grdProducts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProducts.Size = New System.Drawing.Size(905, 325)
        Me.grdProducts.TabIndex = 40
        Me.grdProducts.TabStop = False
        '
        'utpcTeamBrands
        '
        Me.utpcTeamBrands.Controls.Add(Me.chkShowAllBrands)
        Me.utpcTeamBrands.Controls.Add(Me.btnMnuBrand)
        Me.utpcTeamBrands.Controls.Add(Me.lblBrandDetails)
        Me.utpcTeamBrands.Controls.Add(Me.grdBrands)
        Me.utpcTeamBrands.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeamBrands.Name = "utpcTeamBrands"
        Me.utpcTeamBrands.Size = New System.Drawing.Size(956, 395)
        '
        'chkShowAllBrands
        '
        Me.chkShowAllBrands.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAllBrands.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAllBrands.ForeColor = System.Drawing.Color.Black
        Me.chkShowAllBrands.Location = New System.Drawing.Point(181, 18)
        Me.chkShowAllBrands.Name = "chkShowAllBrands"
        Me.chkShowAllBrands.Size = New System.Drawing.Size(80, 25)
        Me.chkShowAllBrands.TabIndex = 47
        Me.chkShowAllBrands.Text = "Show All"
        Me.chkShowAllBrands.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tooltip.SetToolTip(Me.chkShowAllBrands, "Show All Brands")
        Me.chkShowAllBrands.UseVisualStyleBackColor = False
        '
        'btnMnuBrand
        '
        Me.btnMnuBrand.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnMnuBrand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMnuBrand.ContextMenuStrip = Me.cmsTeamBrands
        Me.btnMnuBrand.FlatAppearance.BorderSize = 0
        Me.btnMnuBrand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnMnuBrand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMnuBrand.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMnuBrand.ForeColor = System.Drawing.Color.Black
        Me.btnMnuBrand.Location = New System.Drawing.Point(908, 20)
        Me.btnMnuBrand.Name = "btnMnuBrand"
        Me.btnMnuBrand.Size = New System.Drawing.Size(24, 24)
        Me.btnMnuBrand.TabIndex = 46
        Me.tooltip.SetToolTip(Me.btnMnuBrand, "Employee (Ctrl +)")
        Me.btnMnuBrand.UseVisualStyleBackColor = True
        '
        'cmsTeamBrands
        '
        Me.cmsTeamBrands.BackColor = System.Drawing.Color.White
        Me.cmsTeamBrands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTeamBrandAdd, Me.tsmiTeamBrandEdit, Me.tsmiTeamBrandDelete})
        Me.cmsTeamBrands.Name = "cmsTeamMember"
        Me.cmsTeamBrands.Size = New System.Drawing.Size(111, 70)
        '
        'tsmiTeamBrandAdd
        '
        Me.tsmiTeamBrandAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTeamBrandAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTeamBrandAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamBrandAdd.Name = "tsmiTeamBrandAdd"
        Me.tsmiTeamBrandAdd.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamBrandAdd.Text = "Add"
        Me.tsmiTeamBrandAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiTeamBrandEdit
        '
        Me.tsmiTeamBrandEdit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiTeamBrandEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamBrandEdit.Name = "tsmiTeamBrandEdit"
        Me.tsmiTeamBrandEdit.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamBrandEdit.Text = "Edit"
        '
        'tsmiTeamBrandDelete
        '
        Me.tsmiTeamBrandDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiTeamBrandDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiTeamBrandDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiTeamBrandDelete.Name = "tsmiTeamBrandDelete"
        Me.tsmiTeamBrandDelete.Size = New System.Drawing.Size(110, 22)
        Me.tsmiTeamBrandDelete.Text = "Delete"
        Me.tsmiTeamBrandDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBrandDetails
        '
        Me.lblBrandDetails.AutoSize = True
        Me.lblBrandDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblBrandDetails.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblBrandDetails.ForeColor = System.Drawing.Color.Black
        Me.lblBrandDetails.Location = New System.Drawing.Point(30, 22)
        Me.lblBrandDetails.Name = "lblBrandDetails"
        Me.lblBrandDetails.Size = New System.Drawing.Size(119, 16)
        Me.lblBrandDetails.TabIndex = 45
        Me.lblBrandDetails.Text = "Team Brand details"
        '
        'grdBrands
        '
        Me.grdBrands.AllowUserToAddRows = False
        Me.grdBrands.AllowUserToDeleteRows = False
        Me.grdBrands.AllowUserToOrderColumns = True
        Me.grdBrands.AllowUserToResizeColumns = False
        Me.grdBrands.AllowUserToResizeRows = False
        Me.grdBrands.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBrands.BackgroundColor = System.Drawing.Color.White
        Me.grdBrands.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBrands.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdBrands.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBrands.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdBrands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBrands.EnableHeadersVisualStyles = False
        Me.grdBrands.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdBrands.Location = New System.Drawing.Point(33, 49)
        Me.grdBrands.MultiSelect = False
        Me.grdBrands.Name = "grdBrands"
        Me.grdBrands.ReadOnly = True
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBrands.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdBrands.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBrands.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdBrands.RowTemplate.Height = 20
        Me.grdBrands.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBrands.Size = New System.Drawing.Size(905, 327)
        Me.grdBrands.TabIndex = 44
        Me.grdBrands.TabStop = False
        '
        'utpcTeamReportTitle
        '
        Me.utpcTeamReportTitle.Controls.Add(Me.btnCopyFromCp)
        Me.utpcTeamReportTitle.Controls.Add(Me.lblReportTaxNo)
        Me.utpcTeamReportTitle.Controls.Add(Me.txtReportTaxNo)
        Me.utpcTeamReportTitle.Controls.Add(Me.lblReportContact)
        Me.utpcTeamReportTitle.Controls.Add(Me.txtReportContact)
        Me.utpcTeamReportTitle.Controls.Add(Me.lblReportAddress)
        Me.utpcTeamReportTitle.Controls.Add(Me.txtReportAddress)
        Me.utpcTeamReportTitle.Controls.Add(Me.lblReportName)
        Me.utpcTeamReportTitle.Controls.Add(Me.txtReportName)
        Me.utpcTeamReportTitle.Controls.Add(Me.chkControlPanel)
        Me.utpcTeamReportTitle.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeamReportTitle.Name = "utpcTeamReportTitle"
        Me.utpcTeamReportTitle.Size = New System.Drawing.Size(956, 395)
        '
        'btnCopyFromCp
        '
        Me.btnCopyFromCp.AutoSize = True
        Me.btnCopyFromCp.BackColor = System.Drawing.Color.White
        Me.btnCopyFromCp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCopyFromCp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnCopyFromCp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyFromCp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyFromCp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCopyFromCp.Location = New System.Drawing.Point(611, 68)
        Me.btnCopyFromCp.Name = "btnCopyFromCp"
        Me.btnCopyFromCp.Size = New System.Drawing.Size(162, 28)
        Me.btnCopyFromCp.TabIndex = 72
        Me.btnCopyFromCp.Text = "Copy From Control Panel"
        Me.tooltip.SetToolTip(Me.btnCopyFromCp, "Copy Name, Address, Contact & Tax No From Control Panel")
        Me.btnCopyFromCp.UseVisualStyleBackColor = False
        '
        'lblReportTaxNo
        '
        Me.lblReportTaxNo.AutoSize = True
        Me.lblReportTaxNo.BackColor = System.Drawing.Color.Transparent
        Me.lblReportTaxNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportTaxNo.Location = New System.Drawing.Point(52, 195)
        Me.lblReportTaxNo.Name = "lblReportTaxNo"
        Me.lblReportTaxNo.Size = New System.Drawing.Size(48, 16)
        Me.lblReportTaxNo.TabIndex = 56
        Me.lblReportTaxNo.Text = "Tax No"
        '
        'txtReportTaxNo
        '
        Me.txtReportTaxNo.BackColor = System.Drawing.Color.White
        Me.txtReportTaxNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportTaxNo.ForeColor = System.Drawing.Color.Black
        Me.txtReportTaxNo.Location = New System.Drawing.Point(137, 192)
        Me.txtReportTaxNo.MaxLength = 255
        Me.txtReportTaxNo.Name = "txtReportTaxNo"
        Me.txtReportTaxNo.Size = New System.Drawing.Size(636, 23)
        Me.txtReportTaxNo.TabIndex = 55
        Me.tooltip.SetToolTip(Me.txtReportTaxNo, "Enter Address")
        '
        'lblReportContact
        '
        Me.lblReportContact.AutoSize = True
        Me.lblReportContact.BackColor = System.Drawing.Color.Transparent
        Me.lblReportContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportContact.Location = New System.Drawing.Point(52, 166)
        Me.lblReportContact.Name = "lblReportContact"
        Me.lblReportContact.Size = New System.Drawing.Size(51, 16)
        Me.lblReportContact.TabIndex = 54
        Me.lblReportContact.Text = "Contact"
        '
        'txtReportContact
        '
        Me.txtReportContact.BackColor = System.Drawing.Color.White
        Me.txtReportContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportContact.ForeColor = System.Drawing.Color.Black
        Me.txtReportContact.Location = New System.Drawing.Point(137, 163)
        Me.txtReportContact.MaxLength = 255
        Me.txtReportContact.Name = "txtReportContact"
        Me.txtReportContact.Size = New System.Drawing.Size(636, 23)
        Me.txtReportContact.TabIndex = 53
        Me.tooltip.SetToolTip(Me.txtReportContact, "Enter Email & Telephone")
        '
        'lblReportAddress
        '
        Me.lblReportAddress.AutoSize = True
        Me.lblReportAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblReportAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportAddress.Location = New System.Drawing.Point(52, 137)
        Me.lblReportAddress.Name = "lblReportAddress"
        Me.lblReportAddress.Size = New System.Drawing.Size(54, 16)
        Me.lblReportAddress.TabIndex = 52
        Me.lblReportAddress.Text = "Address"
        '
        'txtReportAddress
        '
        Me.txtReportAddress.BackColor = System.Drawing.Color.White
        Me.txtReportAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportAddress.ForeColor = System.Drawing.Color.Black
        Me.txtReportAddress.Location = New System.Drawing.Point(137, 134)
        Me.txtReportAddress.MaxLength = 255
        Me.txtReportAddress.Name = "txtReportAddress"
        Me.txtReportAddress.Size = New System.Drawing.Size(636, 23)
        Me.txtReportAddress.TabIndex = 3
        Me.tooltip.SetToolTip(Me.txtReportAddress, "Enter Address")
        '
        'lblReportName
        '
        Me.lblReportName.AutoSize = True
        Me.lblReportName.BackColor = System.Drawing.Color.Transparent
        Me.lblReportName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportName.Location = New System.Drawing.Point(52, 108)
        Me.lblReportName.Name = "lblReportName"
        Me.lblReportName.Size = New System.Drawing.Size(41, 16)
        Me.lblReportName.TabIndex = 50
        Me.lblReportName.Text = "Name"
        '
        'txtReportName
        '
        Me.txtReportName.BackColor = System.Drawing.Color.White
        Me.txtReportName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportName.ForeColor = System.Drawing.Color.Black
        Me.txtReportName.Location = New System.Drawing.Point(137, 105)
        Me.txtReportName.MaxLength = 255
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(636, 23)
        Me.txtReportName.TabIndex = 2
        Me.tooltip.SetToolTip(Me.txtReportName, "Enter Name")
        '
        'chkControlPanel
        '
        Me.chkControlPanel.BackColor = System.Drawing.Color.Transparent
        Me.chkControlPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkControlPanel.ForeColor = System.Drawing.Color.Black
        Me.chkControlPanel.Location = New System.Drawing.Point(52, 58)
        Me.chkControlPanel.Name = "chkControlPanel"
        Me.chkControlPanel.Size = New System.Drawing.Size(120, 25)
        Me.chkControlPanel.TabIndex = 1
        Me.chkControlPanel.Text = "Control Panel"
        Me.chkControlPanel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tooltip.SetToolTip(Me.chkControlPanel, "Control Panel")
        Me.chkControlPanel.UseVisualStyleBackColor = False
        Me.chkControlPanel.Visible = False
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotesCount)
        Me.UltraTabPageControl1.Controls.Add(Me.txtRemarks)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRemarks)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(956, 395)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(546, 358)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCount.TabIndex = 1058
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(37, 60)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(878, 287)
        Me.txtRemarks.TabIndex = 9
        Me.tooltip.SetToolTip(Me.txtRemarks, "Enter Notes")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(36, 38)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblRemarks.TabIndex = 15
        Me.lblRemarks.Text = "Notes"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Red
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Location = New System.Drawing.Point(307, 264)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.tooltip.SetToolTip(Me.btnAdd, "Add Team Member")
        Me.btnAdd.UseVisualStyleBackColor = False
        Me.btnAdd.Visible = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.Red
        Me.btnDel.ForeColor = System.Drawing.Color.Black
        Me.btnDel.Location = New System.Drawing.Point(406, 264)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 2
        Me.btnDel.Text = "Delete"
        Me.tooltip.SetToolTip(Me.btnDel, "Delete Team Member")
        Me.btnDel.UseVisualStyleBackColor = False
        Me.btnDel.Visible = False
        '
        'grdTeam
        '
        Me.grdTeam.AllowUserToAddRows = False
        Me.grdTeam.AllowUserToDeleteRows = False
        Me.grdTeam.AllowUserToOrderColumns = True
        Me.grdTeam.AllowUserToResizeRows = False
        Me.grdTeam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTeam.BackgroundColor = System.Drawing.Color.White
        Me.grdTeam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTeam.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTeam.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTeam.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdTeam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTeam.EnableHeadersVisualStyles = False
        Me.grdTeam.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTeam.Location = New System.Drawing.Point(33, 78)
        Me.grdTeam.MultiSelect = False
        Me.grdTeam.Name = "grdTeam"
        Me.grdTeam.ReadOnly = True
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTeam.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdTeam.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTeam.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdTeam.RowTemplate.Height = 20
        Me.grdTeam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTeam.Size = New System.Drawing.Size(958, 180)
        Me.grdTeam.TabIndex = 15
        Me.grdTeam.TabStop = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnShowSearch, Me.tsptitle, Me.tsddbTeamOptions})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1029, 55)
        Me.TlStrip.TabIndex = 11
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Image = My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(56, 45)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.ToolTipText = "New (Ctrl N)"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(57, 43)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Save (Ctrl S)"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = My.Resources.Resources.Delete2018
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnDelete.Size = New System.Drawing.Size(67, 43)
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
        Me.btnClose.Size = New System.Drawing.Size(49, 43)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'btnShowSearch
        '
        Me.btnShowSearch.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnShowSearch.Image = My.Resources.Resources.Search2018
        Me.btnShowSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnShowSearch.Name = "btnShowSearch"
        Me.btnShowSearch.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnShowSearch.Size = New System.Drawing.Size(68, 43)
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
        Me.tsptitle.Size = New System.Drawing.Size(86, 43)
        Me.tsptitle.Text = "Team"
        '
        'tsddbTeamOptions
        '
        Me.tsddbTeamOptions.DoubleClickEnabled = True
        Me.tsddbTeamOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTeamActivate, Me.tsmiTeamDeactivate})
        Me.tsddbTeamOptions.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddbTeamOptions.Image = My.Resources.Resources.options2018
        Me.tsddbTeamOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbTeamOptions.Name = "tsddbTeamOptions"
        Me.tsddbTeamOptions.Size = New System.Drawing.Size(50, 42)
        Me.tsddbTeamOptions.Text = "More"
        Me.tsddbTeamOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsddbTeamOptions.ToolTipText = "More (Ctrl M)"
        '
        'tsmiTeamActivate
        '
        Me.tsmiTeamActivate.BackColor = System.Drawing.Color.White
        Me.tsmiTeamActivate.ForeColor = System.Drawing.Color.Black
        Me.tsmiTeamActivate.Name = "tsmiTeamActivate"
        Me.tsmiTeamActivate.Size = New System.Drawing.Size(172, 22)
        Me.tsmiTeamActivate.Text = "Activate Team"
        '
        'tsmiTeamDeactivate
        '
        Me.tsmiTeamDeactivate.BackColor = System.Drawing.Color.White
        Me.tsmiTeamDeactivate.ForeColor = System.Drawing.Color.Black
        Me.tsmiTeamDeactivate.Name = "tsmiTeamDeactivate"
        Me.tsmiTeamDeactivate.Size = New System.Drawing.Size(172, 22)
        Me.tsmiTeamDeactivate.Text = "Deactivate Team"
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance13.FontData.Name = "Tahoma"
        Appearance13.FontData.SizeInPoints = 12.0!
        Me.SearchBox.Appearance = Appearance13
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SearchBox.ContentAreaAppearance = Appearance10
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(487, 200)
        Me.SearchBox.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance11
        Me.SearchBox.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance2
        Appearance9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance9
        Me.SearchBox.Location = New System.Drawing.Point(384, 12)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(487, 200)
        Me.SearchBox.TabIndex = 500
        Me.SearchBox.Text = "Search"
        Me.SearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.SearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.dtpSCreatedOn)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblScreatedon)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSOwnerName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblOwnerName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTeamName)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(481, 171)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(438, 5)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 71
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(259, 74)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(161, 24)
        Me.cboSearchValue.TabIndex = 68
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(118, 74)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchCombo.TabIndex = 67
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(15, 82)
        Me.lblSearchCombo.Name = "lblSearchCombo"
        Me.lblSearchCombo.Size = New System.Drawing.Size(83, 16)
        Me.lblSearchCombo.TabIndex = 70
        Me.lblSearchCombo.Text = "By Dropdown"
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(259, 44)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(161, 23)
        Me.txtSearchValue.TabIndex = 66
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(118, 43)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchText.TabIndex = 65
        '
        'lblSearchText
        '
        Me.lblSearchText.AutoSize = True
        Me.lblSearchText.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchText.Location = New System.Drawing.Point(15, 47)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 69
        Me.lblSearchText.Text = "By Text"
        '
        'dtpSCreatedOn
        '
        Me.dtpSCreatedOn.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpSCreatedOn.Checked = False
        Me.dtpSCreatedOn.CustomFormat = ""
        Me.dtpSCreatedOn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSCreatedOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSCreatedOn.Location = New System.Drawing.Point(245, 134)
        Me.dtpSCreatedOn.Name = "dtpSCreatedOn"
        Me.dtpSCreatedOn.ShowCheckBox = True
        Me.dtpSCreatedOn.Size = New System.Drawing.Size(80, 23)
        Me.dtpSCreatedOn.TabIndex = 13
        '
        'lblScreatedon
        '
        Me.lblScreatedon.AutoSize = True
        Me.lblScreatedon.BackColor = System.Drawing.Color.Transparent
        Me.lblScreatedon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreatedon.Location = New System.Drawing.Point(166, 134)
        Me.lblScreatedon.Name = "lblScreatedon"
        Me.lblScreatedon.Size = New System.Drawing.Size(73, 16)
        Me.lblScreatedon.TabIndex = 8
        Me.lblScreatedon.Text = "Created On"
        '
        'btnSearchAll
        '
        Me.btnSearchAll.AutoSize = True
        Me.btnSearchAll.BackColor = System.Drawing.Color.White
        Me.btnSearchAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearchAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearchAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchAll.ForeColor = System.Drawing.Color.Black
        Me.btnSearchAll.Location = New System.Drawing.Point(18, 123)
        Me.btnSearchAll.Name = "btnSearchAll"
        Me.btnSearchAll.Size = New System.Drawing.Size(75, 28)
        Me.btnSearchAll.TabIndex = 4
        Me.btnSearchAll.Text = "Show All"
        Me.btnSearchAll.UseVisualStyleBackColor = False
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
        Me.btnSearch.Location = New System.Drawing.Point(345, 123)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'cboSOwnerName
        '
        Me.cboSOwnerName.BackColor = System.Drawing.Color.Red
        Me.cboSOwnerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSOwnerName.ForeColor = System.Drawing.Color.Red
        Me.cboSOwnerName.FormattingEnabled = True
        Me.cboSOwnerName.Location = New System.Drawing.Point(245, 104)
        Me.cboSOwnerName.Name = "cboSOwnerName"
        Me.cboSOwnerName.Size = New System.Drawing.Size(71, 24)
        Me.cboSOwnerName.TabIndex = 2
        Me.cboSOwnerName.Visible = False
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(118, 14)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(302, 23)
        Me.txtSName.TabIndex = 1
        '
        'lblOwnerName
        '
        Me.lblOwnerName.AutoSize = True
        Me.lblOwnerName.BackColor = System.Drawing.Color.White
        Me.lblOwnerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwnerName.ForeColor = System.Drawing.Color.Red
        Me.lblOwnerName.Location = New System.Drawing.Point(156, 107)
        Me.lblOwnerName.Name = "lblOwnerName"
        Me.lblOwnerName.Size = New System.Drawing.Size(83, 16)
        Me.lblOwnerName.TabIndex = 1
        Me.lblOwnerName.Text = "Owner Name"
        Me.lblOwnerName.Visible = False
        '
        'lblTeamName
        '
        Me.lblTeamName.AutoSize = True
        Me.lblTeamName.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamName.Location = New System.Drawing.Point(15, 18)
        Me.lblTeamName.Name = "lblTeamName"
        Me.lblTeamName.Size = New System.Drawing.Size(41, 16)
        Me.lblTeamName.TabIndex = 0
        Me.lblTeamName.Text = "Name"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltip
        '
        Me.tooltip.ForeColor = System.Drawing.Color.Black
        '
        'utcTeam
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.utcTeam.ActiveTabAppearance = Appearance3
        Me.utcTeam.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.utcTeam.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Me.utcTeam.ClientAreaAppearance = Appearance5
        Me.utcTeam.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcTeam.Controls.Add(Me.utpcGeneral)
        Me.utcTeam.Controls.Add(Me.utpcTeam)
        Me.utcTeam.Controls.Add(Me.utpcTeamProducts)
        Me.utcTeam.Controls.Add(Me.utpcTeamBrands)
        Me.utcTeam.Controls.Add(Me.utpcTeamReportTitle)
        Me.utcTeam.Controls.Add(Me.UltraTabPageControl1)
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcTeam.HotTrackAppearance = Appearance6
        Me.utcTeam.Location = New System.Drawing.Point(33, 287)
        Me.utcTeam.Name = "utcTeam"
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.utcTeam.SelectedTabAppearance = Appearance7
        Me.utcTeam.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeam.Size = New System.Drawing.Size(958, 420)
        Me.utcTeam.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance8.BackColor = System.Drawing.Color.White
        Me.utcTeam.TabHeaderAreaAppearance = Appearance8
        Me.utcTeam.TabIndex = 670
        Me.utcTeam.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcTeam.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "TeamDetails"
        UltraTab2.TabPage = Me.utpcGeneral
        UltraTab2.Text = "Details"
        UltraTab6.FixedWidth = 125
        UltraTab6.Key = "TeamMember"
        UltraTab6.TabPage = Me.utpcTeam
        UltraTab6.Text = "Employee"
        UltraTab4.FixedWidth = 125
        UltraTab4.Key = "TeamProducts"
        UltraTab4.TabPage = Me.utpcTeamProducts
        UltraTab4.Text = "Products"
        UltraTab4.Visible = False
        UltraTab5.FixedWidth = 125
        UltraTab5.Key = "TeamBrands"
        UltraTab5.TabPage = Me.utpcTeamBrands
        UltraTab5.Text = "Brands"
        UltraTab5.Visible = False
        UltraTab7.FixedWidth = 125
        UltraTab7.Key = "TeamReportTitle"
        UltraTab7.TabPage = Me.utpcTeamReportTitle
        UltraTab7.Text = "Report Title"
        UltraTab8.FixedWidth = 125
        UltraTab8.Key = "Notes"
        UltraTab8.TabPage = Me.UltraTabPageControl1
        UltraTab8.Text = "Notes"
        Me.utcTeam.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab6, UltraTab4, UltraTab5, UltraTab7, UltraTab8})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 395)
        '
        'lblTeamGridLabel
        '
        Me.lblTeamGridLabel.AutoSize = True
        Me.lblTeamGridLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamGridLabel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamGridLabel.Location = New System.Drawing.Point(36, 58)
        Me.lblTeamGridLabel.Name = "lblTeamGridLabel"
        Me.lblTeamGridLabel.Size = New System.Drawing.Size(76, 18)
        Me.lblTeamGridLabel.TabIndex = 671
        Me.lblTeamGridLabel.Text = "Team list"
        '
        'frmTeam
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1029, 731)
        Me.Controls.Add(Me.lblTeamGridLabel)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.utcTeam)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.grdTeam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmTeam"
        Me.ShowInTaskbar = False
        Me.Text = "Team"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcTeam.ResumeLayout(False)
        Me.cmsTeamMember.ResumeLayout(False)
        CType(Me.grdTeamMember, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTeamProducts.ResumeLayout(False)
        Me.utpcTeamProducts.PerformLayout()
        Me.cmsTeamProducts.ResumeLayout(False)
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTeamBrands.ResumeLayout(False)
        Me.utpcTeamBrands.PerformLayout()
        Me.cmsTeamBrands.ResumeLayout(False)
        CType(Me.grdBrands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTeamReportTitle.ResumeLayout(False)
        Me.utpcTeamReportTitle.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.grdTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeam.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
