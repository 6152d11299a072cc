<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnquiryCustomer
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcCustomers = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdCustomer = New System.Windows.Forms.DataGridView()
        Me.utpcContacts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdCustomerContact = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chkSelectAllContact = New System.Windows.Forms.CheckBox()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tsdbOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiDetach = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipCustomer = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSearchCustomer = New System.Windows.Forms.TextBox()
        Me.btnSearchCus = New System.Windows.Forms.Button()
        Me.btnAddCustomer = New System.Windows.Forms.Button()
        Me.btnSearchAll1 = New System.Windows.Forms.Button()
        Me.btnSearch1 = New System.Windows.Forms.Button()
        Me.txtSCustName = New System.Windows.Forms.TextBox()
        Me.PnlCustomerSearch = New System.Windows.Forms.Panel()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.utcEnquiryCustomer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchValue = New System.Windows.Forms.ComboBox()
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.lblSearchCombo = New System.Windows.Forms.Label()
        Me.lblSearchText = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.utpcCustomers.SuspendLayout()
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcContacts.SuspendLayout()
        CType(Me.grdCustomerContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCustomerSearch.SuspendLayout()
        CType(Me.utcEnquiryCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcEnquiryCustomer.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcCustomers
        '
        Me.utpcCustomers.AutoScroll = True
        Me.utpcCustomers.Controls.Add(Me.grdCustomer)
        Me.utpcCustomers.Location = New System.Drawing.Point(1, 30)
        Me.utpcCustomers.Name = "utpcCustomers"
        Me.utpcCustomers.Size = New System.Drawing.Size(662, 380)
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(77, 77, 77)
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomer.EnableHeadersVisualStyles = False
        Me.grdCustomer.GridColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Me.grdCustomer.Location = New System.Drawing.Point(20, 20)
        Me.grdCustomer.MultiSelect = False
        Me.grdCustomer.Name = "grdCustomer"
        Me.grdCustomer.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCustomer.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCustomer.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(237, 240, 248)
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomer.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCustomer.RowTemplate.Height = 20
        Me.grdCustomer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomer.Size = New System.Drawing.Size(614, 341)
        Me.grdCustomer.TabIndex = 34
        Me.grdCustomer.TabStop = False
        '
        'utpcContacts
        '
        Me.utpcContacts.AutoScroll = True
        Me.utpcContacts.Controls.Add(Me.grdCustomerContact)
        Me.utpcContacts.Controls.Add(Me.chkSelectAllContact)
        Me.utpcContacts.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcContacts.Name = "utpcContacts"
        Me.utpcContacts.Size = New System.Drawing.Size(662, 380)
        '
        'grdCustomerContact
        '
        Me.grdCustomerContact.AllowUserToAddRows = False
        Me.grdCustomerContact.AllowUserToDeleteRows = False
        Me.grdCustomerContact.AllowUserToOrderColumns = True
        Me.grdCustomerContact.AllowUserToResizeRows = False
        Me.grdCustomerContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCustomerContact.BackgroundColor = System.Drawing.Color.White
        Me.grdCustomerContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCustomerContact.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCustomerContact.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(77, 77, 77)
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomerContact.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdCustomerContact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomerContact.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.grdCustomerContact.EnableHeadersVisualStyles = False
        Me.grdCustomerContact.GridColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Me.grdCustomerContact.Location = New System.Drawing.Point(20, 52)
        Me.grdCustomerContact.MultiSelect = False
        Me.grdCustomerContact.Name = "grdCustomerContact"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCustomerContact.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdCustomerContact.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(237, 240, 248)
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomerContact.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdCustomerContact.RowTemplate.Height = 20
        Me.grdCustomerContact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomerContact.Size = New System.Drawing.Size(631, 328)
        Me.grdCustomerContact.TabIndex = 35
        Me.grdCustomerContact.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Select"
        Me.Column1.Name = "Column1"
        '
        'chkSelectAllContact
        '
        Me.chkSelectAllContact.AutoSize = True
        Me.chkSelectAllContact.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectAllContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAllContact.ForeColor = System.Drawing.Color.Black
        Me.chkSelectAllContact.Location = New System.Drawing.Point(20, 20)
        Me.chkSelectAllContact.Name = "chkSelectAllContact"
        Me.chkSelectAllContact.Size = New System.Drawing.Size(76, 20)
        Me.chkSelectAllContact.TabIndex = 120
        Me.chkSelectAllContact.Text = "Contacts"
        Me.chkSelectAllContact.UseVisualStyleBackColor = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose, Me.tsdbOptions, Me.btnShowSearch})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(710, 52)
        Me.TlStrip.TabIndex = 32
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Ok2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(46, 42)
        Me.btnSave.Text = "Ok"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Ok (Ctrl  O)"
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
        'tsdbOptions
        '
        Me.tsdbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDetach})
        Me.tsdbOptions.Image = My.Resources.Resources.options2018
        Me.tsdbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdbOptions.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsdbOptions.Name = "tsdbOptions"
        Me.tsdbOptions.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsdbOptions.Size = New System.Drawing.Size(67, 40)
        Me.tsdbOptions.Text = "More"
        Me.tsdbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsdbOptions.ToolTipText = "More (Ctrl M)"
        '
        'tsmiDetach
        '
        Me.tsmiDetach.BackColor = System.Drawing.Color.White
        Me.tsmiDetach.ForeColor = System.Drawing.Color.Black
        Me.tsmiDetach.Name = "tsmiDetach"
        Me.tsmiDetach.Size = New System.Drawing.Size(106, 22)
        Me.tsmiDetach.Text = "Unlink"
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
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipCustomer
        '
        Me.tooltipCustomer.ForeColor = System.Drawing.Color.Black
        '
        'txtSearchCustomer
        '
        Me.txtSearchCustomer.BackColor = System.Drawing.Color.White
        Me.txtSearchCustomer.ForeColor = System.Drawing.Color.Black
        Me.txtSearchCustomer.Location = New System.Drawing.Point(165, 12)
        Me.txtSearchCustomer.Name = "txtSearchCustomer"
        Me.txtSearchCustomer.Size = New System.Drawing.Size(236, 23)
        Me.txtSearchCustomer.TabIndex = 0
        Me.tooltipCustomer.SetToolTip(Me.txtSearchCustomer, "Enter Customer name to Search")
        Me.txtSearchCustomer.Visible = False
        '
        'btnSearchCus
        '
        Me.btnSearchCus.AutoSize = True
        Me.btnSearchCus.BackColor = System.Drawing.Color.White
        Me.btnSearchCus.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnSearchCus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(240, 244, 244)
        Me.btnSearchCus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchCus.ForeColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Me.btnSearchCus.Location = New System.Drawing.Point(419, 11)
        Me.btnSearchCus.Name = "btnSearchCus"
        Me.btnSearchCus.Size = New System.Drawing.Size(75, 28)
        Me.btnSearchCus.TabIndex = 2
        Me.btnSearchCus.Text = "Search"
        Me.tooltipCustomer.SetToolTip(Me.btnSearchCus, "Search Customer")
        Me.btnSearchCus.UseVisualStyleBackColor = False
        Me.btnSearchCus.Visible = False
        '
        'btnAddCustomer
        '
        Me.btnAddCustomer.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddCustomer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddCustomer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnAddCustomer.FlatAppearance.BorderSize = 0
        Me.btnAddCustomer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(240, 244, 244)
        Me.btnAddCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCustomer.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddCustomer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCustomer.Location = New System.Drawing.Point(503, 17)
        Me.btnAddCustomer.Name = "btnAddCustomer"
        Me.btnAddCustomer.Size = New System.Drawing.Size(16, 16)
        Me.btnAddCustomer.TabIndex = 5
        Me.tooltipCustomer.SetToolTip(Me.btnAddCustomer, "Add Customer")
        Me.btnAddCustomer.UseVisualStyleBackColor = True
        Me.btnAddCustomer.Visible = False
        '
        'btnSearchAll1
        '
        Me.btnSearchAll1.AutoSize = True
        Me.btnSearchAll1.BackColor = System.Drawing.Color.White
        Me.btnSearchAll1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(37, 107, 142)
        Me.btnSearchAll1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(240, 244, 244)
        Me.btnSearchAll1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchAll1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchAll1.ForeColor = System.Drawing.Color.Black
        Me.btnSearchAll1.Location = New System.Drawing.Point(15, 110)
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
        Me.btnSearch1.BackColor = System.Drawing.Color.FromArgb(37, 107, 142)
        Me.btnSearch1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Me.btnSearch1.FlatAppearance.BorderSize = 0
        Me.btnSearch1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch1.ForeColor = System.Drawing.Color.White
        Me.btnSearch1.Location = New System.Drawing.Point(345, 110)
        Me.btnSearch1.Name = "btnSearch1"
        Me.btnSearch1.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch1.TabIndex = 25
        Me.btnSearch1.Text = "Search"
        Me.tooltipCustomer.SetToolTip(Me.btnSearch1, "Search")
        Me.btnSearch1.UseVisualStyleBackColor = False
        '
        'txtSCustName
        '
        Me.txtSCustName.BackColor = System.Drawing.Color.White
        Me.txtSCustName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSCustName.ForeColor = System.Drawing.Color.Black
        Me.txtSCustName.Location = New System.Drawing.Point(102, 8)
        Me.txtSCustName.MaxLength = 100
        Me.txtSCustName.Name = "txtSCustName"
        Me.txtSCustName.Size = New System.Drawing.Size(318, 23)
        Me.txtSCustName.TabIndex = 20
        Me.tooltipCustomer.SetToolTip(Me.txtSCustName, "Enter Customer Name To Search")
        '
        'PnlCustomerSearch
        '
        Me.PnlCustomerSearch.BackColor = System.Drawing.Color.FromArgb(237, 240, 248)
        Me.PnlCustomerSearch.Controls.Add(Me.btnAddCustomer)
        Me.PnlCustomerSearch.Controls.Add(Me.btnSearchCus)
        Me.PnlCustomerSearch.Controls.Add(Me.lblCustomerName)
        Me.PnlCustomerSearch.Controls.Add(Me.txtSearchCustomer)
        Me.PnlCustomerSearch.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.PnlCustomerSearch.Location = New System.Drawing.Point(24, 63)
        Me.PnlCustomerSearch.Name = "PnlCustomerSearch"
        Me.PnlCustomerSearch.Size = New System.Drawing.Size(540, 48)
        Me.PnlCustomerSearch.TabIndex = 33
        Me.PnlCustomerSearch.Visible = False
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.Location = New System.Drawing.Point(56, 15)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(100, 16)
        Me.lblCustomerName.TabIndex = 1
        Me.lblCustomerName.Text = "Customer Name"
        Me.lblCustomerName.Visible = False
        '
        'utcEnquiryCustomer
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(37, 107, 142)
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(37, 107, 142)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utcEnquiryCustomer.ActiveTabAppearance = Appearance1
        Me.utcEnquiryCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.SizeInPoints = 10.0!
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.utcEnquiryCustomer.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.utcEnquiryCustomer.ClientAreaAppearance = Appearance3
        Me.utcEnquiryCustomer.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcEnquiryCustomer.Controls.Add(Me.utpcCustomers)
        Me.utcEnquiryCustomer.Controls.Add(Me.utpcContacts)
        Appearance4.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcEnquiryCustomer.HotTrackAppearance = Appearance4
        Me.utcEnquiryCustomer.Location = New System.Drawing.Point(24, 66)
        Me.utcEnquiryCustomer.Name = "utcEnquiryCustomer"
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.utcEnquiryCustomer.SelectedTabAppearance = Appearance5
        Me.utcEnquiryCustomer.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcEnquiryCustomer.Size = New System.Drawing.Size(664, 411)
        Me.utcEnquiryCustomer.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance6.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance6.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.utcEnquiryCustomer.TabHeaderAreaAppearance = Appearance6
        Me.utcEnquiryCustomer.TabIndex = 512
        Me.utcEnquiryCustomer.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcEnquiryCustomer.TabPadding = New System.Drawing.Size(5, 5)
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "Customer"
        UltraTab1.TabPage = Me.utpcCustomers
        UltraTab1.Text = "Customer"
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "cusContacts"
        UltraTab2.TabPage = Me.utpcContacts
        UltraTab2.Text = "Contacts"
        Me.utcEnquiryCustomer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(662, 380)
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.FontData.SizeInPoints = 12.0!
        Me.SearchBox.Appearance = Appearance7
        Me.SearchBox.BackColorInternal = System.Drawing.Color.LightSteelBlue
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Me.SearchBox.ContentAreaAppearance = Appearance8
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(473, 183)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance9
        Me.SearchBox.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance10.BackColor = System.Drawing.Color.FromArgb(37, 107, 142)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.FromArgb(37, 107, 142)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(77, 77, 77)
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance11
        Appearance12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance12
        Me.SearchBox.Location = New System.Drawing.Point(186, 12)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(473, 183)
        Me.SearchBox.TabIndex = 513
        Me.SearchBox.Text = "Search "
        Me.SearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.SearchBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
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
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(467, 154)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'btnSearchClose
        '
        Me.btnSearchClose.AutoSize = True
        Me.btnSearchClose.FlatAppearance.BorderSize = 0
        Me.btnSearchClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(240, 244, 244)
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
        Me.txtSearchValue.Location = New System.Drawing.Point(254, 38)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(166, 23)
        Me.txtSearchValue.TabIndex = 22
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(254, 66)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(166, 24)
        Me.cboSearchValue.TabIndex = 24
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(102, 66)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(146, 24)
        Me.cboSearchCombo.TabIndex = 23
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(102, 37)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(146, 24)
        Me.cboSearchText.TabIndex = 21
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(12, 72)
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
        Me.lblSearchText.Location = New System.Drawing.Point(12, 43)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 18
        Me.lblSearchText.Text = "By Text"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Name"
        '
        'frmEnquiryCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(710, 505)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.utcEnquiryCustomer)
        Me.Controls.Add(Me.PnlCustomerSearch)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnquiryCustomer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link to customer"
        Me.utpcCustomers.ResumeLayout(False)
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcContacts.ResumeLayout(False)
        Me.utpcContacts.PerformLayout()
        CType(Me.grdCustomerContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCustomerSearch.ResumeLayout(False)
        Me.PnlCustomerSearch.PerformLayout()
        CType(Me.utcEnquiryCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcEnquiryCustomer.ResumeLayout(False)
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipCustomer As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsdbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiDetach As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlCustomerSearch As System.Windows.Forms.Panel
    Friend WithEvents btnSearchCus As System.Windows.Forms.Button
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtSearchCustomer As System.Windows.Forms.TextBox
    Friend WithEvents grdCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents grdCustomerContact As System.Windows.Forms.DataGridView
    Friend WithEvents chkSelectAllContact As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnAddCustomer As System.Windows.Forms.Button
    Friend WithEvents utcEnquiryCustomer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcCustomers As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcContacts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents btnSearchAll1 As System.Windows.Forms.Button
    Friend WithEvents btnSearch1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSCustName As System.Windows.Forms.TextBox
End Class
