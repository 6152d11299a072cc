Partial Class frmCustomer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomer))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.utpcDetails = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.btnAddTeam = New System.Windows.Forms.Button()
        Me.btnRefreshTeam = New System.Windows.Forms.Button()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.lblTax = New System.Windows.Forms.Label()
        Me.txtCusName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.txtCusWebsite = New System.Windows.Forms.TextBox()
        Me.txtCusEmail = New System.Windows.Forms.TextBox()
        Me.btnWww = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.txtCusMobileNo = New System.Windows.Forms.TextBox()
        Me.txtCusTelephone = New System.Windows.Forms.TextBox()
        Me.txtCusAddress = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblWebSite = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblCustomerType = New System.Windows.Forms.Label()
        Me.lblMobileNo = New System.Windows.Forms.Label()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.lblTelephoneNo = New System.Windows.Forms.Label()
        Me.btnRefreshCustType = New System.Windows.Forms.Button()
        Me.btnAddRegion = New System.Windows.Forms.Button()
        Me.btnAddCustomerType = New System.Windows.Forms.Button()
        Me.cboCustomerType = New System.Windows.Forms.ComboBox()
        Me.btnRefreshRegion = New System.Windows.Forms.Button()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.utpcContacts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnmnuContact = New System.Windows.Forms.Button()
        Me.cmsCusContact = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCusConAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCusConEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCusConDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblCustomerContact = New System.Windows.Forms.Label()
        Me.grdCustomerContact = New System.Windows.Forms.DataGridView()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotesCount = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.txtFaxNo = New System.Windows.Forms.TextBox()
        Me.lblFaxno = New System.Windows.Forms.Label()
        Me.grdCustomer = New System.Windows.Forms.DataGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.SearchPage = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.cmbxType_Search = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName_Search = New System.Windows.Forms.TextBox()
        Me.txtTelephone_Search = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAddress_Search = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtContactPerson_Search = New System.Windows.Forms.TextBox()
        Me.txtRemarks_Search = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.btnSearchAll1 = New System.Windows.Forms.Button()
        Me.btnSearch1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSCustName = New System.Windows.Forms.TextBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.contxtMenuCPCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripCPuppercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpLowercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpPropercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextmenuNameCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripUpperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripLowerCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripProperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tooltipCustomer = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcCustomer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblCusTrial = New System.Windows.Forms.Label()
        Me.lblCusGridLabel = New System.Windows.Forms.Label()
        Me.utpcDetails.SuspendLayout()
        Me.utpcContacts.SuspendLayout()
        Me.cmsCusContact.SuspendLayout()
        CType(Me.grdCustomerContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SearchPage.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contxtMenuCPCase.SuspendLayout()
        Me.contextmenuNameCase.SuspendLayout()
        CType(Me.utcCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcCustomer.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcDetails
        '
        Me.utpcDetails.AutoScroll = True
        Me.utpcDetails.Controls.Add(Me.cboTeam)
        Me.utpcDetails.Controls.Add(Me.btnAddTeam)
        Me.utpcDetails.Controls.Add(Me.btnRefreshTeam)
        Me.utpcDetails.Controls.Add(Me.lblTeam)
        Me.utpcDetails.Controls.Add(Me.txtTax)
        Me.utpcDetails.Controls.Add(Me.lblTax)
        Me.utpcDetails.Controls.Add(Me.txtCusName)
        Me.utpcDetails.Controls.Add(Me.lblAddress)
        Me.utpcDetails.Controls.Add(Me.txtContactPerson)
        Me.utpcDetails.Controls.Add(Me.Label11)
        Me.utpcDetails.Controls.Add(Me.chkIsActive)
        Me.utpcDetails.Controls.Add(Me.txtCusWebsite)
        Me.utpcDetails.Controls.Add(Me.txtCusEmail)
        Me.utpcDetails.Controls.Add(Me.btnWww)
        Me.utpcDetails.Controls.Add(Me.btnEmail)
        Me.utpcDetails.Controls.Add(Me.txtCusMobileNo)
        Me.utpcDetails.Controls.Add(Me.txtCusTelephone)
        Me.utpcDetails.Controls.Add(Me.txtCusAddress)
        Me.utpcDetails.Controls.Add(Me.lblName)
        Me.utpcDetails.Controls.Add(Me.lblWebSite)
        Me.utpcDetails.Controls.Add(Me.lblEmail)
        Me.utpcDetails.Controls.Add(Me.lblCustomerType)
        Me.utpcDetails.Controls.Add(Me.lblMobileNo)
        Me.utpcDetails.Controls.Add(Me.cboRegion)
        Me.utpcDetails.Controls.Add(Me.lblTelephoneNo)
        Me.utpcDetails.Controls.Add(Me.btnRefreshCustType)
        Me.utpcDetails.Controls.Add(Me.btnAddRegion)
        Me.utpcDetails.Controls.Add(Me.btnAddCustomerType)
        Me.utpcDetails.Controls.Add(Me.cboCustomerType)
        Me.utpcDetails.Controls.Add(Me.btnRefreshRegion)
        Me.utpcDetails.Controls.Add(Me.lblRegion)
        Me.utpcDetails.Location = New System.Drawing.Point(1, 25)
        Me.utpcDetails.Name = "utpcDetails"
        Me.utpcDetails.Size = New System.Drawing.Size(956, 387)
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.White
        Me.cboTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(594, 186)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(247, 24)
        Me.cboTeam.TabIndex = 18
        Me.tooltipCustomer.SetToolTip(Me.cboTeam, "Select Team")
        '
        'btnAddTeam
        '
        Me.btnAddTeam.BackgroundImage = CType(resources.GetObject("btnAddTeam.BackgroundImage"), System.Drawing.Image)
        Me.btnAddTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddTeam.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddTeam.FlatAppearance.BorderSize = 0
        Me.btnAddTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddTeam.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddTeam.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddTeam.Location = New System.Drawing.Point(848, 191)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(16, 16)
        Me.btnAddTeam.TabIndex = 19
        Me.tooltipCustomer.SetToolTip(Me.btnAddTeam, "Add Team")
        Me.btnAddTeam.UseVisualStyleBackColor = True
        '
        'btnRefreshTeam
        '
        Me.btnRefreshTeam.BackgroundImage = CType(resources.GetObject("btnRefreshTeam.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshTeam.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshTeam.FlatAppearance.BorderSize = 0
        Me.btnRefreshTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshTeam.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshTeam.Location = New System.Drawing.Point(876, 191)
        Me.btnRefreshTeam.Name = "btnRefreshTeam"
        Me.btnRefreshTeam.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshTeam.TabIndex = 20
        Me.tooltipCustomer.SetToolTip(Me.btnRefreshTeam, "Refresh Team List")
        Me.btnRefreshTeam.UseVisualStyleBackColor = True
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(490, 190)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(41, 16)
        Me.lblTeam.TabIndex = 1053
        Me.lblTeam.Text = "Team"
        '
        'txtTax
        '
        Me.txtTax.BackColor = System.Drawing.Color.White
        Me.txtTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTax.ForeColor = System.Drawing.Color.Black
        Me.txtTax.Location = New System.Drawing.Point(594, 67)
        Me.txtTax.MaxLength = 100
        Me.txtTax.Multiline = True
        Me.txtTax.Name = "txtTax"
        Me.txtTax.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTax.Size = New System.Drawing.Size(301, 50)
        Me.txtTax.TabIndex = 11
        Me.tooltipCustomer.SetToolTip(Me.txtTax, "Enter Tax number like GST, VAT etc.")
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax.Location = New System.Drawing.Point(490, 70)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(52, 16)
        Me.lblTax.TabIndex = 1049
        Me.lblTax.Text = "Tax No."
        '
        'txtCusName
        '
        Me.txtCusName.BackColor = System.Drawing.Color.White
        Me.txtCusName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusName.ForeColor = System.Drawing.Color.Black
        Me.txtCusName.Location = New System.Drawing.Point(141, 37)
        Me.txtCusName.MaxLength = 100
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(301, 23)
        Me.txtCusName.TabIndex = 1
        Me.tooltipCustomer.SetToolTip(Me.txtCusName, "Enter Customer Name")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(23, 97)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(54, 16)
        Me.lblAddress.TabIndex = 528
        Me.lblAddress.Text = "Address"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(141, 65)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(301, 23)
        Me.txtContactPerson.TabIndex = 2
        Me.tooltipCustomer.SetToolTip(Me.txtContactPerson, "Enter Contact Person Name")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 16)
        Me.Label11.TabIndex = 535
        Me.Label11.Text = "Contact Person"
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(493, 239)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(116, 25)
        Me.chkIsActive.TabIndex = 21
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'txtCusWebsite
        '
        Me.txtCusWebsite.BackColor = System.Drawing.Color.White
        Me.txtCusWebsite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtCusWebsite.Location = New System.Drawing.Point(594, 37)
        Me.txtCusWebsite.MaxLength = 50
        Me.txtCusWebsite.Name = "txtCusWebsite"
        Me.txtCusWebsite.Size = New System.Drawing.Size(270, 23)
        Me.txtCusWebsite.TabIndex = 9
        Me.tooltipCustomer.SetToolTip(Me.txtCusWebsite, "Enter Website")
        '
        'txtCusEmail
        '
        Me.txtCusEmail.BackColor = System.Drawing.Color.White
        Me.txtCusEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCusEmail.Location = New System.Drawing.Point(141, 234)
        Me.txtCusEmail.MaxLength = 255
        Me.txtCusEmail.Name = "txtCusEmail"
        Me.txtCusEmail.Size = New System.Drawing.Size(270, 23)
        Me.txtCusEmail.TabIndex = 7
        Me.tooltipCustomer.SetToolTip(Me.txtCusEmail, "Enter Email ID")
        '
        'btnWww
        '
        Me.btnWww.BackgroundImage = My.Resources.Resources.b2018Website
        Me.btnWww.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWww.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnWww.FlatAppearance.BorderSize = 0
        Me.btnWww.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnWww.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWww.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWww.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWww.Location = New System.Drawing.Point(876, 42)
        Me.btnWww.Name = "btnWww"
        Me.btnWww.Size = New System.Drawing.Size(16, 16)
        Me.btnWww.TabIndex = 10
        Me.tooltipCustomer.SetToolTip(Me.btnWww, "Go to website.")
        Me.btnWww.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.BackgroundImage = My.Resources.Resources.b2018Email
        Me.btnEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmail.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnEmail.FlatAppearance.BorderSize = 0
        Me.btnEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmail.Location = New System.Drawing.Point(421, 238)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(16, 16)
        Me.btnEmail.TabIndex = 8
        Me.tooltipCustomer.SetToolTip(Me.btnEmail, "Click to send mail.")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'txtCusMobileNo
        '
        Me.txtCusMobileNo.BackColor = System.Drawing.Color.White
        Me.txtCusMobileNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtCusMobileNo.Location = New System.Drawing.Point(141, 204)
        Me.txtCusMobileNo.MaxLength = 255
        Me.txtCusMobileNo.Name = "txtCusMobileNo"
        Me.txtCusMobileNo.Size = New System.Drawing.Size(301, 23)
        Me.txtCusMobileNo.TabIndex = 5
        Me.tooltipCustomer.SetToolTip(Me.txtCusMobileNo, "Enter Mobile Number")
        '
        'txtCusTelephone
        '
        Me.txtCusTelephone.BackColor = System.Drawing.Color.White
        Me.txtCusTelephone.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtCusTelephone.Location = New System.Drawing.Point(141, 174)
        Me.txtCusTelephone.MaxLength = 255
        Me.txtCusTelephone.Name = "txtCusTelephone"
        Me.txtCusTelephone.Size = New System.Drawing.Size(301, 23)
        Me.txtCusTelephone.TabIndex = 4
        Me.tooltipCustomer.SetToolTip(Me.txtCusTelephone, "Enter Telephone")
        '
        'txtCusAddress
        '
        Me.txtCusAddress.BackColor = System.Drawing.Color.White
        Me.txtCusAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusAddress.ForeColor = System.Drawing.Color.Black
        Me.txtCusAddress.Location = New System.Drawing.Point(141, 93)
        Me.txtCusAddress.MaxLength = 255
        Me.txtCusAddress.Multiline = True
        Me.txtCusAddress.Name = "txtCusAddress"
        Me.txtCusAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCusAddress.Size = New System.Drawing.Size(301, 75)
        Me.txtCusAddress.TabIndex = 3
        Me.tooltipCustomer.SetToolTip(Me.txtCusAddress, "Enter Address")
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(23, 41)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 16)
        Me.lblName.TabIndex = 527
        Me.lblName.Text = "Name  *"
        '
        'lblWebSite
        '
        Me.lblWebSite.AutoSize = True
        Me.lblWebSite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebSite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebSite.Location = New System.Drawing.Point(490, 43)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(54, 16)
        Me.lblWebSite.TabIndex = 532
        Me.lblWebSite.Text = "Website"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(23, 237)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(39, 16)
        Me.lblEmail.TabIndex = 531
        Me.lblEmail.Text = "Email"
        '
        'lblCustomerType
        '
        Me.lblCustomerType.AutoSize = True
        Me.lblCustomerType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerType.Location = New System.Drawing.Point(490, 129)
        Me.lblCustomerType.Name = "lblCustomerType"
        Me.lblCustomerType.Size = New System.Drawing.Size(95, 16)
        Me.lblCustomerType.TabIndex = 533
        Me.lblCustomerType.Text = "Customer Type"
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNo.Location = New System.Drawing.Point(23, 208)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(84, 16)
        Me.lblMobileNo.TabIndex = 530
        Me.lblMobileNo.Text = "Mobile No(s)."
        '
        'cboRegion
        '
        Me.cboRegion.BackColor = System.Drawing.Color.White
        Me.cboRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(594, 155)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(247, 24)
        Me.cboRegion.TabIndex = 15
        Me.tooltipCustomer.SetToolTip(Me.cboRegion, "Select Region")
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.AutoSize = True
        Me.lblTelephoneNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephoneNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephoneNo.Location = New System.Drawing.Point(23, 175)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(107, 16)
        Me.lblTelephoneNo.TabIndex = 529
        Me.lblTelephoneNo.Text = "Telephone No(s)."
        '
        'btnRefreshCustType
        '
        Me.btnRefreshCustType.BackgroundImage = CType(resources.GetObject("btnRefreshCustType.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshCustType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshCustType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshCustType.FlatAppearance.BorderSize = 0
        Me.btnRefreshCustType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshCustType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshCustType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshCustType.Location = New System.Drawing.Point(876, 130)
        Me.btnRefreshCustType.Name = "btnRefreshCustType"
        Me.btnRefreshCustType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshCustType.TabIndex = 14
        Me.tooltipCustomer.SetToolTip(Me.btnRefreshCustType, "Refresh Customer Type List")
        Me.btnRefreshCustType.UseVisualStyleBackColor = True
        '
        'btnAddRegion
        '
        Me.btnAddRegion.BackgroundImage = CType(resources.GetObject("btnAddRegion.BackgroundImage"), System.Drawing.Image)
        Me.btnAddRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddRegion.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddRegion.FlatAppearance.BorderSize = 0
        Me.btnAddRegion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddRegion.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddRegion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddRegion.Location = New System.Drawing.Point(848, 160)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(16, 16)
        Me.btnAddRegion.TabIndex = 16
        Me.tooltipCustomer.SetToolTip(Me.btnAddRegion, "Add Region")
        Me.btnAddRegion.UseVisualStyleBackColor = True
        '
        'btnAddCustomerType
        '
        Me.btnAddCustomerType.BackgroundImage = CType(resources.GetObject("btnAddCustomerType.BackgroundImage"), System.Drawing.Image)
        Me.btnAddCustomerType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddCustomerType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddCustomerType.FlatAppearance.BorderSize = 0
        Me.btnAddCustomerType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddCustomerType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCustomerType.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddCustomerType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCustomerType.Location = New System.Drawing.Point(848, 130)
        Me.btnAddCustomerType.Name = "btnAddCustomerType"
        Me.btnAddCustomerType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddCustomerType.TabIndex = 13
        Me.tooltipCustomer.SetToolTip(Me.btnAddCustomerType, "Add Customer Type")
        Me.btnAddCustomerType.UseVisualStyleBackColor = True
        '
        'cboCustomerType
        '
        Me.cboCustomerType.BackColor = System.Drawing.Color.White
        Me.cboCustomerType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCustomerType.ForeColor = System.Drawing.Color.Black
        Me.cboCustomerType.FormattingEnabled = True
        Me.cboCustomerType.Location = New System.Drawing.Point(594, 124)
        Me.cboCustomerType.Name = "cboCustomerType"
        Me.cboCustomerType.Size = New System.Drawing.Size(247, 24)
        Me.cboCustomerType.TabIndex = 12
        Me.tooltipCustomer.SetToolTip(Me.cboCustomerType, "Select Customer Type")
        '
        'btnRefreshRegion
        '
        Me.btnRefreshRegion.BackgroundImage = CType(resources.GetObject("btnRefreshRegion.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshRegion.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshRegion.FlatAppearance.BorderSize = 0
        Me.btnRefreshRegion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshRegion.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshRegion.Location = New System.Drawing.Point(876, 160)
        Me.btnRefreshRegion.Name = "btnRefreshRegion"
        Me.btnRefreshRegion.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshRegion.TabIndex = 17
        Me.tooltipCustomer.SetToolTip(Me.btnRefreshRegion, "Refresh Region List")
        Me.btnRefreshRegion.UseVisualStyleBackColor = True
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(490, 159)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 16)
        Me.lblRegion.TabIndex = 534
        Me.lblRegion.Text = "Region"
        '
        'utpcContacts
        '
        Me.utpcContacts.AutoScroll = True
        Me.utpcContacts.Controls.Add(Me.btnmnuContact)
        Me.utpcContacts.Controls.Add(Me.lblCustomerContact)
        Me.utpcContacts.Controls.Add(Me.grdCustomerContact)
        Me.utpcContacts.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcContacts.Name = "utpcContacts"
        Me.utpcContacts.Size = New System.Drawing.Size(956, 387)
        '
        'btnmnuContact
        '
        Me.btnmnuContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnmnuContact.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnmnuContact.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmnuContact.ContextMenuStrip = Me.cmsCusContact
        Me.btnmnuContact.FlatAppearance.BorderSize = 0
        Me.btnmnuContact.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnmnuContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmnuContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmnuContact.Location = New System.Drawing.Point(910, 33)
        Me.btnmnuContact.Name = "btnmnuContact"
        Me.btnmnuContact.Size = New System.Drawing.Size(24, 24)
        Me.btnmnuContact.TabIndex = 607
        Me.tooltipCustomer.SetToolTip(Me.btnmnuContact, "Contacts (Ctrl +)")
        Me.btnmnuContact.UseVisualStyleBackColor = True
        '
        'cmsCusContact
        '
        Me.cmsCusContact.BackColor = System.Drawing.Color.White
        Me.cmsCusContact.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmsCusContact.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCusConAdd, Me.tsmiCusConEdit, Me.tsmiCusConDelete})
        Me.cmsCusContact.Name = "cmsCusContact"
        Me.cmsCusContact.Size = New System.Drawing.Size(111, 70)
        '
        'tsmiCusConAdd
        '
        Me.tsmiCusConAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCusConAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiCusConAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCusConAdd.Name = "tsmiCusConAdd"
        Me.tsmiCusConAdd.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCusConAdd.Text = "Add"
        Me.tsmiCusConAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCusConEdit
        '
        Me.tsmiCusConEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCusConEdit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCusConEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCusConEdit.Name = "tsmiCusConEdit"
        Me.tsmiCusConEdit.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCusConEdit.Text = "Edit"
        '
        'tsmiCusConDelete
        '
        Me.tsmiCusConDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCusConDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCusConDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCusConDelete.Name = "tsmiCusConDelete"
        Me.tsmiCusConDelete.Size = New System.Drawing.Size(110, 22)
        Me.tsmiCusConDelete.Text = "Delete"
        '
        'lblCustomerContact
        '
        Me.lblCustomerContact.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerContact.ForeColor = System.Drawing.Color.Black
        Me.lblCustomerContact.Location = New System.Drawing.Point(40, 40)
        Me.lblCustomerContact.Name = "lblCustomerContact"
        Me.lblCustomerContact.Size = New System.Drawing.Size(103, 18)
        Me.lblCustomerContact.TabIndex = 606
        Me.lblCustomerContact.Text = "Contacts"
        '
        'grdCustomerContact
        '
        Me.grdCustomerContact.AllowUserToAddRows = False
        Me.grdCustomerContact.AllowUserToDeleteRows = False
        Me.grdCustomerContact.AllowUserToOrderColumns = True
        Me.grdCustomerContact.AllowUserToResizeRows = False
        Me.grdCustomerContact.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCustomerContact.BackgroundColor = System.Drawing.Color.White
        Me.grdCustomerContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCustomerContact.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCustomerContact.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomerContact.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCustomerContact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomerContact.EnableHeadersVisualStyles = False
        Me.grdCustomerContact.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdCustomerContact.Location = New System.Drawing.Point(41, 63)
        Me.grdCustomerContact.MultiSelect = False
        Me.grdCustomerContact.Name = "grdCustomerContact"
        Me.grdCustomerContact.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomerContact.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCustomerContact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomerContact.Size = New System.Drawing.Size(893, 291)
        Me.grdCustomerContact.TabIndex = 605
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotesCount)
        Me.UltraTabPageControl1.Controls.Add(Me.txtRemarks)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRemark)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(956, 387)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(564, 355)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCount.TabIndex = 538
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
        Me.txtRemarks.Location = New System.Drawing.Point(41, 63)
        Me.txtRemarks.MaxLength = 1000
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(893, 281)
        Me.txtRemarks.TabIndex = 18
        Me.tooltipCustomer.SetToolTip(Me.txtRemarks, "Enter Notes")
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.BackColor = System.Drawing.Color.Transparent
        Me.lblRemark.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(40, 40)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(40, 16)
        Me.lblRemark.TabIndex = 537
        Me.lblRemark.Text = "Notes"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.BackColor = System.Drawing.Color.Maroon
        Me.txtFaxNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxNo.ForeColor = System.Drawing.Color.White
        Me.txtFaxNo.Location = New System.Drawing.Point(554, 265)
        Me.txtFaxNo.MaxLength = 255
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(123, 23)
        Me.txtFaxNo.TabIndex = 6
        Me.tooltipCustomer.SetToolTip(Me.txtFaxNo, "Enter Fax Number")
        Me.txtFaxNo.Visible = False
        '
        'lblFaxno
        '
        Me.lblFaxno.AutoSize = True
        Me.lblFaxno.BackColor = System.Drawing.Color.Maroon
        Me.lblFaxno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaxno.ForeColor = System.Drawing.Color.White
        Me.lblFaxno.Location = New System.Drawing.Point(436, 268)
        Me.lblFaxno.Name = "lblFaxno"
        Me.lblFaxno.Size = New System.Drawing.Size(67, 16)
        Me.lblFaxno.TabIndex = 536
        Me.lblFaxno.Text = "Fax No(s)."
        Me.lblFaxno.Visible = False
        '
        'grdCustomer
        '
        Me.grdCustomer.AllowUserToAddRows = False
        Me.grdCustomer.AllowUserToDeleteRows = False
        Me.grdCustomer.AllowUserToOrderColumns = True
        Me.grdCustomer.AllowUserToResizeRows = False
        Me.grdCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCustomer.BackgroundColor = System.Drawing.Color.White
        Me.grdCustomer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCustomer.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCustomer.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomer.EnableHeadersVisualStyles = False
        Me.grdCustomer.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdCustomer.Location = New System.Drawing.Point(33, 78)
        Me.grdCustomer.MultiSelect = False
        Me.grdCustomer.Name = "grdCustomer"
        Me.grdCustomer.ReadOnly = True
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCustomer.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdCustomer.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomer.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdCustomer.RowTemplate.Height = 20
        Me.grdCustomer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomer.Size = New System.Drawing.Size(958, 180)
        Me.grdCustomer.TabIndex = 63
        Me.grdCustomer.TabStop = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnShowSearch, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 15
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Image = My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(56, 42)
        Me.btnNew.Text = "New"
        Me.btnNew.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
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
        Me.btnSave.Size = New System.Drawing.Size(57, 40)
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
        Me.btnShowSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(139, 40)
        Me.tsptitle.Text = "Customer"
        '
        'SearchPage
        '
        Me.SearchPage.Controls.Add(Me.cmbxType_Search)
        Me.SearchPage.Controls.Add(Me.Label6)
        Me.SearchPage.Controls.Add(Me.btnSearch)
        Me.SearchPage.Controls.Add(Me.btnShowAll)
        Me.SearchPage.Controls.Add(Me.Label1)
        Me.SearchPage.Controls.Add(Me.txtName_Search)
        Me.SearchPage.Controls.Add(Me.txtTelephone_Search)
        Me.SearchPage.Controls.Add(Me.Label2)
        Me.SearchPage.Controls.Add(Me.Label3)
        Me.SearchPage.Controls.Add(Me.txtAddress_Search)
        Me.SearchPage.Controls.Add(Me.Label4)
        Me.SearchPage.Controls.Add(Me.txtContactPerson_Search)
        Me.SearchPage.Controls.Add(Me.txtRemarks_Search)
        Me.SearchPage.Controls.Add(Me.Label5)
        Me.SearchPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchPage.Location = New System.Drawing.Point(3, 19)
        Me.SearchPage.Name = "SearchPage"
        Me.SearchPage.Size = New System.Drawing.Size(290, 210)
        Me.SearchPage.TabIndex = 0
        '
        'cmbxType_Search
        '
        Me.cmbxType_Search.BackColor = System.Drawing.Color.Linen
        Me.cmbxType_Search.ForeColor = System.Drawing.Color.Black
        Me.cmbxType_Search.Items.AddRange(New Object() {"Marketing", "Marketing Manager", "Technician", "Telephone Operators"})
        Me.cmbxType_Search.Location = New System.Drawing.Point(88, 148)
        Me.cmbxType_Search.Name = "cmbxType_Search"
        Me.cmbxType_Search.Size = New System.Drawing.Size(192, 21)
        Me.cmbxType_Search.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Customer Type"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Linen
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(44, 180)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(88, 23)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnShowAll
        '
        Me.btnShowAll.BackColor = System.Drawing.Color.Linen
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowAll.Location = New System.Drawing.Point(164, 180)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(88, 23)
        Me.btnShowAll.TabIndex = 7
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(53, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Name"
        '
        'txtName_Search
        '
        Me.txtName_Search.BackColor = System.Drawing.Color.Linen
        Me.txtName_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName_Search.ForeColor = System.Drawing.Color.Black
        Me.txtName_Search.Location = New System.Drawing.Point(89, 8)
        Me.txtName_Search.Name = "txtName_Search"
        Me.txtName_Search.Size = New System.Drawing.Size(192, 20)
        Me.txtName_Search.TabIndex = 0
        '
        'txtTelephone_Search
        '
        Me.txtTelephone_Search.BackColor = System.Drawing.Color.Linen
        Me.txtTelephone_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelephone_Search.ForeColor = System.Drawing.Color.Black
        Me.txtTelephone_Search.Location = New System.Drawing.Point(89, 92)
        Me.txtTelephone_Search.Name = "txtTelephone_Search"
        Me.txtTelephone_Search.Size = New System.Drawing.Size(192, 20)
        Me.txtTelephone_Search.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(9, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Telephone No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(42, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Address"
        '
        'txtAddress_Search
        '
        Me.txtAddress_Search.BackColor = System.Drawing.Color.Linen
        Me.txtAddress_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress_Search.ForeColor = System.Drawing.Color.Black
        Me.txtAddress_Search.Location = New System.Drawing.Point(89, 36)
        Me.txtAddress_Search.Name = "txtAddress_Search"
        Me.txtAddress_Search.Size = New System.Drawing.Size(192, 20)
        Me.txtAddress_Search.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Contact Person"
        '
        'txtContactPerson_Search
        '
        Me.txtContactPerson_Search.BackColor = System.Drawing.Color.Linen
        Me.txtContactPerson_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson_Search.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson_Search.Location = New System.Drawing.Point(89, 64)
        Me.txtContactPerson_Search.Name = "txtContactPerson_Search"
        Me.txtContactPerson_Search.Size = New System.Drawing.Size(192, 20)
        Me.txtContactPerson_Search.TabIndex = 2
        '
        'txtRemarks_Search
        '
        Me.txtRemarks_Search.BackColor = System.Drawing.Color.Linen
        Me.txtRemarks_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks_Search.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks_Search.Location = New System.Drawing.Point(88, 120)
        Me.txtRemarks_Search.Name = "txtRemarks_Search"
        Me.txtRemarks_Search.Size = New System.Drawing.Size(192, 20)
        Me.txtRemarks_Search.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(39, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Remarks"
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.FontData.SizeInPoints = 12.0!
        Me.SearchBox.Appearance = Appearance5
        Me.SearchBox.BackColorInternal = System.Drawing.Color.LightSteelBlue
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SearchBox.ContentAreaAppearance = Appearance2
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(475, 183)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance6
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance4
        Appearance1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance1
        Me.SearchBox.Location = New System.Drawing.Point(390, 12)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(475, 183)
        Me.SearchBox.TabIndex = 500
        Me.SearchBox.Text = "Search "
        Me.SearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.SearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchValue)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCombo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchText)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchAll1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label8)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSCustName)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(469, 154)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(426, 6)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 612
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(247, 38)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(161, 23)
        Me.txtSearchValue.TabIndex = 22
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(247, 66)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(161, 24)
        Me.cboSearchValue.TabIndex = 24
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(106, 66)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchCombo.TabIndex = 23
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(106, 37)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchText.TabIndex = 21
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(22, 72)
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
        Me.lblSearchText.Location = New System.Drawing.Point(22, 43)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 18
        Me.lblSearchText.Text = "By Text"
        '
        'btnSearchAll1
        '
        Me.btnSearchAll1.AutoSize = True
        Me.btnSearchAll1.BackColor = System.Drawing.Color.White
        Me.btnSearchAll1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearchAll1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearchAll1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchAll1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchAll1.ForeColor = System.Drawing.Color.Black
        Me.btnSearchAll1.Location = New System.Drawing.Point(25, 108)
        Me.btnSearchAll1.Name = "btnSearchAll1"
        Me.btnSearchAll1.Size = New System.Drawing.Size(75, 28)
        Me.btnSearchAll1.TabIndex = 26
        Me.btnSearchAll1.Text = "Show All"
        Me.tooltipCustomer.SetToolTip(Me.btnSearchAll1, "Show All")
        Me.btnSearchAll1.UseVisualStyleBackColor = False
        '
        'btnSearch1
        '
        Me.btnSearch1.AutoSize = True
        Me.btnSearch1.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearch1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSearch1.FlatAppearance.BorderSize = 0
        Me.btnSearch1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch1.ForeColor = System.Drawing.Color.White
        Me.btnSearch1.Location = New System.Drawing.Point(333, 108)
        Me.btnSearch1.Name = "btnSearch1"
        Me.btnSearch1.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch1.TabIndex = 25
        Me.btnSearch1.Text = "Search"
        Me.tooltipCustomer.SetToolTip(Me.btnSearch1, "Search")
        Me.btnSearch1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Name"
        '
        'txtSCustName
        '
        Me.txtSCustName.BackColor = System.Drawing.Color.White
        Me.txtSCustName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSCustName.ForeColor = System.Drawing.Color.Black
        Me.txtSCustName.Location = New System.Drawing.Point(106, 8)
        Me.txtSCustName.MaxLength = 100
        Me.txtSCustName.Name = "txtSCustName"
        Me.txtSCustName.Size = New System.Drawing.Size(301, 23)
        Me.txtSCustName.TabIndex = 20
        Me.tooltipCustomer.SetToolTip(Me.txtSCustName, "Enter Customer Name To Search")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'contxtMenuCPCase
        '
        Me.contxtMenuCPCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripCPuppercase, Me.toolstripCpLowercase, Me.toolstripCpPropercase})
        Me.contxtMenuCPCase.Name = "contextmenuCase"
        Me.contxtMenuCPCase.Size = New System.Drawing.Size(138, 70)
        '
        'toolstripCPuppercase
        '
        Me.toolstripCPuppercase.Name = "toolstripCPuppercase"
        Me.toolstripCPuppercase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripCPuppercase.Text = "Upper Case"
        '
        'toolstripCpLowercase
        '
        Me.toolstripCpLowercase.Name = "toolstripCpLowercase"
        Me.toolstripCpLowercase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripCpLowercase.Text = "Lower Case"
        '
        'toolstripCpPropercase
        '
        Me.toolstripCpPropercase.Name = "toolstripCpPropercase"
        Me.toolstripCpPropercase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripCpPropercase.Text = "Proper Case"
        '
        'contextmenuNameCase
        '
        Me.contextmenuNameCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripUpperCase, Me.toolstripLowerCase, Me.toolstripProperCase})
        Me.contextmenuNameCase.Name = "contextmenuCase"
        Me.contextmenuNameCase.Size = New System.Drawing.Size(138, 70)
        '
        'toolstripUpperCase
        '
        Me.toolstripUpperCase.Name = "toolstripUpperCase"
        Me.toolstripUpperCase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripUpperCase.Text = "Upper Case"
        '
        'toolstripLowerCase
        '
        Me.toolstripLowerCase.Name = "toolstripLowerCase"
        Me.toolstripLowerCase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripLowerCase.Text = "Lower Case"
        '
        'toolstripProperCase
        '
        Me.toolstripProperCase.Name = "toolstripProperCase"
        Me.toolstripProperCase.Size = New System.Drawing.Size(137, 22)
        Me.toolstripProperCase.Text = "Proper Case"
        '
        'tooltipCustomer
        '
        Me.tooltipCustomer.ForeColor = System.Drawing.Color.Black
        '
        'utcCustomer
        '
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.utcCustomer.ActiveTabAppearance = Appearance8
        Me.utcCustomer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.SizeInPoints = 10.0!
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.utcCustomer.Appearance = Appearance7
        Appearance10.BackColor = System.Drawing.Color.White
        Me.utcCustomer.ClientAreaAppearance = Appearance10
        Me.utcCustomer.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcCustomer.Controls.Add(Me.utpcDetails)
        Me.utcCustomer.Controls.Add(Me.utpcContacts)
        Me.utcCustomer.Controls.Add(Me.UltraTabPageControl1)
        Appearance9.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcCustomer.HotTrackAppearance = Appearance9
        Me.utcCustomer.Location = New System.Drawing.Point(33, 294)
        Me.utcCustomer.Name = "utcCustomer"
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.utcCustomer.SelectedTabAppearance = Appearance11
        Me.utcCustomer.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcCustomer.Size = New System.Drawing.Size(958, 413)
        Me.utcCustomer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance12.BackColor = System.Drawing.Color.White
        Me.utcCustomer.TabHeaderAreaAppearance = Appearance12
        Me.utcCustomer.TabIndex = 510
        Me.utcCustomer.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcCustomer.TabPadding = New System.Drawing.Size(3, 3)
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "CustomerDetails"
        UltraTab1.TabPage = Me.utpcDetails
        UltraTab1.Text = "Details"
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "CustomerContact"
        UltraTab2.TabPage = Me.utpcContacts
        UltraTab2.Text = "Contacts"
        UltraTab3.FixedWidth = 125
        UltraTab3.Key = "Notes"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Notes"
        Me.utcCustomer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.tooltipCustomer.SetToolTip(Me.utcCustomer, "Contact Details")
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 387)
        '
        'lblCusTrial
        '
        Me.lblCusTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCusTrial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusTrial.ForeColor = System.Drawing.Color.Red
        Me.lblCusTrial.Location = New System.Drawing.Point(817, 59)
        Me.lblCusTrial.Name = "lblCusTrial"
        Me.lblCusTrial.Size = New System.Drawing.Size(176, 16)
        Me.lblCusTrial.TabIndex = 509
        Me.lblCusTrial.Text = "25 Trial Enteries"
        Me.lblCusTrial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCusTrial.Visible = False
        '
        'lblCusGridLabel
        '
        Me.lblCusGridLabel.AutoSize = True
        Me.lblCusGridLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCusGridLabel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusGridLabel.Location = New System.Drawing.Point(33, 58)
        Me.lblCusGridLabel.Name = "lblCusGridLabel"
        Me.lblCusGridLabel.Size = New System.Drawing.Size(107, 18)
        Me.lblCusGridLabel.TabIndex = 511
        Me.lblCusGridLabel.Text = "Customer list"
        '
        'frmCustomer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 739)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.lblCusGridLabel)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.utcCustomer)
        Me.Controls.Add(Me.lblCusTrial)
        Me.Controls.Add(Me.grdCustomer)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.lblFaxno)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmCustomer"
        Me.ShowInTaskbar = False
        Me.Text = "Customer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcDetails.ResumeLayout(False)
        Me.utpcDetails.PerformLayout()
        Me.utpcContacts.ResumeLayout(False)
        Me.cmsCusContact.ResumeLayout(False)
        CType(Me.grdCustomerContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.SearchPage.ResumeLayout(False)
        Me.SearchPage.PerformLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contxtMenuCPCase.ResumeLayout(False)
        Me.contextmenuNameCase.ResumeLayout(False)
        CType(Me.utcCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcCustomer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
