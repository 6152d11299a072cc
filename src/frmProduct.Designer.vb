Partial Class frmProduct
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduct))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.utpcDetails = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtProdUnit = New System.Windows.Forms.TextBox
        Me.lblProdUnit = New System.Windows.Forms.Label
        Me.lblProductName = New System.Windows.Forms.Label
        Me.txtHSNCode = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.lblHSNcode = New System.Windows.Forms.Label
        Me.lblProductCode = New System.Windows.Forms.Label
        Me.btnAddProdType = New System.Windows.Forms.Button
        Me.txtProName = New System.Windows.Forms.TextBox
        Me.btnRefreshProdType = New System.Windows.Forms.Button
        Me.lblProDescription = New System.Windows.Forms.Label
        Me.cboProductType = New System.Windows.Forms.ComboBox
        Me.txtProCode = New System.Windows.Forms.TextBox
        Me.lblProdType = New System.Windows.Forms.Label
        Me.txtProDescription = New System.Windows.Forms.TextBox
        Me.txtProdPrice = New System.Windows.Forms.TextBox
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblNotesCount = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.grdProduct = New System.Windows.Forms.DataGridView
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.UltraSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnSearchClose = New System.Windows.Forms.Button
        Me.cboSearchValue = New System.Windows.Forms.ComboBox
        Me.cboSearchCombo = New System.Windows.Forms.ComboBox
        Me.lblSearchCombo = New System.Windows.Forms.Label
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.cboSearchText = New System.Windows.Forms.ComboBox
        Me.lblSearchText = New System.Windows.Forms.Label
        Me.txtSProductName = New System.Windows.Forms.TextBox
        Me.btnSearchAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboSProduct = New System.Windows.Forms.ComboBox
        Me.grdAttachment = New System.Windows.Forms.DataGridView
        Me.Label11 = New System.Windows.Forms.Label
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipProduct = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblProTrial = New System.Windows.Forms.Label
        Me.lblProdGridLabel = New System.Windows.Forms.Label
        Me.utcProduct = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.utpcDetails.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.TlStrip.SuspendLayout()
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraSearch.SuspendLayout()
        Me.SearchBox.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcProduct.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcDetails
        '
        Me.utpcDetails.AutoScroll = True
        Me.utpcDetails.Controls.Add(Me.txtProdUnit)
        Me.utpcDetails.Controls.Add(Me.lblProdUnit)
        Me.utpcDetails.Controls.Add(Me.lblProductName)
        Me.utpcDetails.Controls.Add(Me.txtHSNCode)
        Me.utpcDetails.Controls.Add(Me.lblPrice)
        Me.utpcDetails.Controls.Add(Me.lblHSNcode)
        Me.utpcDetails.Controls.Add(Me.lblProductCode)
        Me.utpcDetails.Controls.Add(Me.btnAddProdType)
        Me.utpcDetails.Controls.Add(Me.txtProName)
        Me.utpcDetails.Controls.Add(Me.btnRefreshProdType)
        Me.utpcDetails.Controls.Add(Me.lblProDescription)
        Me.utpcDetails.Controls.Add(Me.cboProductType)
        Me.utpcDetails.Controls.Add(Me.txtProCode)
        Me.utpcDetails.Controls.Add(Me.lblProdType)
        Me.utpcDetails.Controls.Add(Me.txtProDescription)
        Me.utpcDetails.Controls.Add(Me.txtProdPrice)
        Me.utpcDetails.Controls.Add(Me.chkIsActive)
        Me.utpcDetails.Location = New System.Drawing.Point(1, 26)
        Me.utpcDetails.Name = "utpcDetails"
        Me.utpcDetails.Size = New System.Drawing.Size(956, 382)
        '
        'txtProdUnit
        '
        Me.txtProdUnit.BackColor = System.Drawing.Color.White
        Me.txtProdUnit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdUnit.ForeColor = System.Drawing.Color.Black
        Me.txtProdUnit.Location = New System.Drawing.Point(165, 147)
        Me.txtProdUnit.MaxLength = 25
        Me.txtProdUnit.Name = "txtProdUnit"
        Me.txtProdUnit.Size = New System.Drawing.Size(301, 23)
        Me.txtProdUnit.TabIndex = 7
        Me.tooltipProduct.SetToolTip(Me.txtProdUnit, "Enter Unit")
        '
        'lblProdUnit
        '
        Me.lblProdUnit.AutoSize = True
        Me.lblProdUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblProdUnit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdUnit.ForeColor = System.Drawing.Color.Black
        Me.lblProdUnit.Location = New System.Drawing.Point(42, 150)
        Me.lblProdUnit.Name = "lblProdUnit"
        Me.lblProdUnit.Size = New System.Drawing.Size(30, 16)
        Me.lblProdUnit.TabIndex = 66490
        Me.lblProdUnit.Text = "Unit"
        '
        'lblProductName
        '
        Me.lblProductName.AutoSize = True
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.Black
        Me.lblProductName.Location = New System.Drawing.Point(42, 36)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(57, 16)
        Me.lblProductName.TabIndex = 38
        Me.lblProductName.Text = "Name  *"
        '
        'txtHSNCode
        '
        Me.txtHSNCode.BackColor = System.Drawing.Color.White
        Me.txtHSNCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHSNCode.ForeColor = System.Drawing.Color.Black
        Me.txtHSNCode.Location = New System.Drawing.Point(165, 118)
        Me.txtHSNCode.MaxLength = 100
        Me.txtHSNCode.Name = "txtHSNCode"
        Me.txtHSNCode.Size = New System.Drawing.Size(301, 23)
        Me.txtHSNCode.TabIndex = 6
        Me.tooltipProduct.SetToolTip(Me.txtHSNCode, "Enter HSN Code")
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblPrice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.Black
        Me.lblPrice.Location = New System.Drawing.Point(42, 180)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(60, 16)
        Me.lblPrice.TabIndex = 41
        Me.lblPrice.Text = "Price    *"
        '
        'lblHSNcode
        '
        Me.lblHSNcode.AutoSize = True
        Me.lblHSNcode.BackColor = System.Drawing.Color.Transparent
        Me.lblHSNcode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHSNcode.ForeColor = System.Drawing.Color.Black
        Me.lblHSNcode.Location = New System.Drawing.Point(42, 121)
        Me.lblHSNcode.Name = "lblHSNcode"
        Me.lblHSNcode.Size = New System.Drawing.Size(65, 16)
        Me.lblHSNcode.TabIndex = 66488
        Me.lblHSNcode.Text = "HSN Code"
        '
        'lblProductCode
        '
        Me.lblProductCode.AutoSize = True
        Me.lblProductCode.BackColor = System.Drawing.Color.Transparent
        Me.lblProductCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductCode.ForeColor = System.Drawing.Color.Black
        Me.lblProductCode.Location = New System.Drawing.Point(42, 94)
        Me.lblProductCode.Name = "lblProductCode"
        Me.lblProductCode.Size = New System.Drawing.Size(37, 16)
        Me.lblProductCode.TabIndex = 39
        Me.lblProductCode.Text = "Code"
        '
        'btnAddProdType
        '
        Me.btnAddProdType.BackgroundImage = CType(resources.GetObject("btnAddProdType.BackgroundImage"), System.Drawing.Image)
        Me.btnAddProdType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddProdType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddProdType.FlatAppearance.BorderSize = 0
        Me.btnAddProdType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddProdType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddProdType.Font = New System.Drawing.Font("Wingdings 2", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnAddProdType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddProdType.Location = New System.Drawing.Point(417, 63)
        Me.btnAddProdType.Name = "btnAddProdType"
        Me.btnAddProdType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddProdType.TabIndex = 3
        Me.tooltipProduct.SetToolTip(Me.btnAddProdType, "Add Type")
        Me.btnAddProdType.UseVisualStyleBackColor = True
        '
        'txtProName
        '
        Me.txtProName.BackColor = System.Drawing.Color.White
        Me.txtProName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProName.ForeColor = System.Drawing.Color.Black
        Me.txtProName.Location = New System.Drawing.Point(165, 30)
        Me.txtProName.MaxLength = 50
        Me.txtProName.Name = "txtProName"
        Me.txtProName.Size = New System.Drawing.Size(301, 23)
        Me.txtProName.TabIndex = 1
        Me.tooltipProduct.SetToolTip(Me.txtProName, "Enter Product Name")
        '
        'btnRefreshProdType
        '
        Me.btnRefreshProdType.BackgroundImage = CType(resources.GetObject("btnRefreshProdType.BackgroundImage"), System.Drawing.Image)
        Me.btnRefreshProdType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshProdType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshProdType.FlatAppearance.BorderSize = 0
        Me.btnRefreshProdType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshProdType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshProdType.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnRefreshProdType.Location = New System.Drawing.Point(444, 63)
        Me.btnRefreshProdType.Name = "btnRefreshProdType"
        Me.btnRefreshProdType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshProdType.TabIndex = 4
        Me.tooltipProduct.SetToolTip(Me.btnRefreshProdType, "Refresh Type")
        Me.btnRefreshProdType.UseVisualStyleBackColor = True
        '
        'lblProDescription
        '
        Me.lblProDescription.AutoSize = True
        Me.lblProDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblProDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDescription.ForeColor = System.Drawing.Color.Black
        Me.lblProDescription.Location = New System.Drawing.Point(42, 212)
        Me.lblProDescription.Name = "lblProDescription"
        Me.lblProDescription.Size = New System.Drawing.Size(71, 16)
        Me.lblProDescription.TabIndex = 40
        Me.lblProDescription.Text = "Description"
        '
        'cboProductType
        '
        Me.cboProductType.BackColor = System.Drawing.Color.White
        Me.cboProductType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProductType.ForeColor = System.Drawing.Color.Black
        Me.cboProductType.FormattingEnabled = True
        Me.cboProductType.Location = New System.Drawing.Point(165, 59)
        Me.cboProductType.Name = "cboProductType"
        Me.cboProductType.Size = New System.Drawing.Size(240, 24)
        Me.cboProductType.TabIndex = 2
        '
        'txtProCode
        '
        Me.txtProCode.BackColor = System.Drawing.Color.White
        Me.txtProCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProCode.ForeColor = System.Drawing.Color.Black
        Me.txtProCode.Location = New System.Drawing.Point(165, 89)
        Me.txtProCode.MaxLength = 50
        Me.txtProCode.Name = "txtProCode"
        Me.txtProCode.Size = New System.Drawing.Size(301, 23)
        Me.txtProCode.TabIndex = 5
        Me.tooltipProduct.SetToolTip(Me.txtProCode, "Enter Product Code")
        '
        'lblProdType
        '
        Me.lblProdType.AutoSize = True
        Me.lblProdType.BackColor = System.Drawing.Color.Transparent
        Me.lblProdType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdType.Location = New System.Drawing.Point(42, 63)
        Me.lblProdType.Name = "lblProdType"
        Me.lblProdType.Size = New System.Drawing.Size(36, 16)
        Me.lblProdType.TabIndex = 66486
        Me.lblProdType.Text = "Type"
        '
        'txtProDescription
        '
        Me.txtProDescription.BackColor = System.Drawing.Color.White
        Me.txtProDescription.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProDescription.ForeColor = System.Drawing.Color.Black
        Me.txtProDescription.Location = New System.Drawing.Point(165, 208)
        Me.txtProDescription.MaxLength = 255
        Me.txtProDescription.Multiline = True
        Me.txtProDescription.Name = "txtProDescription"
        Me.txtProDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtProDescription.Size = New System.Drawing.Size(301, 89)
        Me.txtProDescription.TabIndex = 9
        Me.tooltipProduct.SetToolTip(Me.txtProDescription, "Enter Product Description")
        '
        'txtProdPrice
        '
        Me.txtProdPrice.BackColor = System.Drawing.Color.White
        Me.txtProdPrice.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdPrice.ForeColor = System.Drawing.Color.Black
        Me.txtProdPrice.Location = New System.Drawing.Point(165, 177)
        Me.txtProdPrice.MaxLength = 10
        Me.txtProdPrice.Name = "txtProdPrice"
        Me.txtProdPrice.Size = New System.Drawing.Size(301, 23)
        Me.txtProdPrice.TabIndex = 8
        Me.txtProdPrice.Text = "0"
        Me.tooltipProduct.SetToolTip(Me.txtProdPrice, "Enter Product Price")
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(42, 304)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(137, 25)
        Me.chkIsActive.TabIndex = 10
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotesCount)
        Me.UltraTabPageControl1.Controls.Add(Me.txtNotes)
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotes)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(956, 382)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(566, 341)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCount.TabIndex = 540
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.txtNotes.Location = New System.Drawing.Point(41, 57)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(893, 273)
        Me.txtNotes.TabIndex = 18
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(40, 30)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(40, 16)
        Me.lblNotes.TabIndex = 537
        Me.lblNotes.Text = "Notes"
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
        Me.TlStrip.TabIndex = 12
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
        Me.btnShowSearch.ToolTipText = "Search (Ctrl S)"
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!)
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(114, 40)
        Me.tsptitle.Text = "Product"
        '
        'grdProduct
        '
        Me.grdProduct.AllowUserToAddRows = False
        Me.grdProduct.AllowUserToDeleteRows = False
        Me.grdProduct.AllowUserToOrderColumns = True
        Me.grdProduct.AllowUserToResizeRows = False
        Me.grdProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdProduct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProduct.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProduct.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProduct.EnableHeadersVisualStyles = False
        Me.grdProduct.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdProduct.Location = New System.Drawing.Point(33, 78)
        Me.grdProduct.MultiSelect = False
        Me.grdProduct.Name = "grdProduct"
        Me.grdProduct.ReadOnly = True
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdProduct.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProduct.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdProduct.RowTemplate.Height = 20
        Me.grdProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProduct.Size = New System.Drawing.Size(958, 180)
        Me.grdProduct.TabIndex = 19
        Me.grdProduct.TabStop = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(310, 243)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(104, 21)
        Me.DateTimePicker1.TabIndex = 26
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(420, 29)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(232, 143)
        Me.DataGridView1.TabIndex = 27
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(133, 247)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(88, 20)
        Me.TextBox3.TabIndex = 10
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(133, 207)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(88, 20)
        Me.TextBox4.TabIndex = 9
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(133, 98)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox5.Size = New System.Drawing.Size(232, 100)
        Me.TextBox5.TabIndex = 8
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(133, 60)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(88, 20)
        Me.TextBox6.TabIndex = 7
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(133, 29)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(232, 20)
        Me.TextBox7.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(237, 247)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Valid Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Price"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 247)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Offer Price"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Product Description"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Product Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Product Name"
        '
        'UltraSearch
        '
        Me.UltraSearch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance11.FontData.Name = "Tahoma"
        Appearance11.FontData.SizeInPoints = 12.0!
        Me.UltraSearch.Appearance = Appearance11
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.UltraSearch.ContentAreaAppearance = Appearance2
        Me.UltraSearch.Controls.Add(Me.SearchBox)
        Me.UltraSearch.ExpandedSize = New System.Drawing.Size(463, 180)
        Me.UltraSearch.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.UltraSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.UltraSearch.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.UltraSearch.HeaderAppearance = Appearance9
        Me.UltraSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.UltraSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.UltraSearch.HeaderCollapsedAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.UltraSearch.HeaderExpandedAppearance = Appearance6
        Appearance10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.UltraSearch.HeaderHotTrackingAppearance = Appearance10
        Me.UltraSearch.Location = New System.Drawing.Point(410, 12)
        Me.UltraSearch.Name = "UltraSearch"
        Me.UltraSearch.Size = New System.Drawing.Size(463, 180)
        Me.UltraSearch.TabIndex = 5
        Me.UltraSearch.Text = "Search"
        Me.UltraSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.UltraSearch.Visible = False
        '
        'SearchBox
        '
        Me.SearchBox.Controls.Add(Me.btnSearchClose)
        Me.SearchBox.Controls.Add(Me.cboSearchValue)
        Me.SearchBox.Controls.Add(Me.cboSearchCombo)
        Me.SearchBox.Controls.Add(Me.lblSearchCombo)
        Me.SearchBox.Controls.Add(Me.txtSearchValue)
        Me.SearchBox.Controls.Add(Me.cboSearchText)
        Me.SearchBox.Controls.Add(Me.lblSearchText)
        Me.SearchBox.Controls.Add(Me.txtSProductName)
        Me.SearchBox.Controls.Add(Me.btnSearchAll)
        Me.SearchBox.Controls.Add(Me.btnSearch)
        Me.SearchBox.Controls.Add(Me.Label7)
        Me.SearchBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchBox.Location = New System.Drawing.Point(3, 26)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(457, 151)
        Me.SearchBox.TabIndex = 0
        '
        'btnSearchClose
        '
        Me.btnSearchClose.AutoSize = True
        Me.btnSearchClose.FlatAppearance.BorderSize = 0
        Me.btnSearchClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnSearchClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnSearchClose.ForeColor = System.Drawing.Color.Black
        Me.btnSearchClose.Location = New System.Drawing.Point(418, 5)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 610
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'cboSearchValue
        '
        Me.cboSearchValue.BackColor = System.Drawing.Color.White
        Me.cboSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchValue.ForeColor = System.Drawing.Color.Black
        Me.cboSearchValue.FormattingEnabled = True
        Me.cboSearchValue.Location = New System.Drawing.Point(246, 68)
        Me.cboSearchValue.Name = "cboSearchValue"
        Me.cboSearchValue.Size = New System.Drawing.Size(161, 24)
        Me.cboSearchValue.TabIndex = 14
        '
        'cboSearchCombo
        '
        Me.cboSearchCombo.BackColor = System.Drawing.Color.White
        Me.cboSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCombo.ForeColor = System.Drawing.Color.Black
        Me.cboSearchCombo.FormattingEnabled = True
        Me.cboSearchCombo.Location = New System.Drawing.Point(105, 68)
        Me.cboSearchCombo.Name = "cboSearchCombo"
        Me.cboSearchCombo.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchCombo.TabIndex = 13
        '
        'lblSearchCombo
        '
        Me.lblSearchCombo.AutoSize = True
        Me.lblSearchCombo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCombo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCombo.Location = New System.Drawing.Point(19, 71)
        Me.lblSearchCombo.Name = "lblSearchCombo"
        Me.lblSearchCombo.Size = New System.Drawing.Size(83, 16)
        Me.lblSearchCombo.TabIndex = 64
        Me.lblSearchCombo.Text = "By Dropdown"
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(246, 39)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(161, 23)
        Me.txtSearchValue.TabIndex = 12
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(105, 38)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(135, 24)
        Me.cboSearchText.TabIndex = 11
        '
        'lblSearchText
        '
        Me.lblSearchText.AutoSize = True
        Me.lblSearchText.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchText.Location = New System.Drawing.Point(19, 42)
        Me.lblSearchText.Name = "lblSearchText"
        Me.lblSearchText.Size = New System.Drawing.Size(50, 16)
        Me.lblSearchText.TabIndex = 18
        Me.lblSearchText.Text = "By Text"
        '
        'txtSProductName
        '
        Me.txtSProductName.BackColor = System.Drawing.Color.White
        Me.txtSProductName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSProductName.Location = New System.Drawing.Point(105, 10)
        Me.txtSProductName.Name = "txtSProductName"
        Me.txtSProductName.Size = New System.Drawing.Size(302, 23)
        Me.txtSProductName.TabIndex = 10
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
        Me.btnSearchAll.Location = New System.Drawing.Point(22, 108)
        Me.btnSearchAll.Name = "btnSearchAll"
        Me.btnSearchAll.Size = New System.Drawing.Size(75, 28)
        Me.btnSearchAll.TabIndex = 16
        Me.btnSearchAll.Text = "Show All"
        Me.tooltipProduct.SetToolTip(Me.btnSearchAll, "Show All")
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
        Me.btnSearch.Location = New System.Drawing.Point(332, 108)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "Search"
        Me.tooltipProduct.SetToolTip(Me.btnSearch, "Search ")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Name"
        '
        'cboSProduct
        '
        Me.cboSProduct.ForeColor = System.Drawing.Color.Black
        Me.cboSProduct.FormattingEnabled = True
        Me.cboSProduct.Location = New System.Drawing.Point(604, 341)
        Me.cboSProduct.Name = "cboSProduct"
        Me.cboSProduct.Size = New System.Drawing.Size(182, 21)
        Me.cboSProduct.TabIndex = 5
        Me.tooltipProduct.SetToolTip(Me.cboSProduct, "Select Product Name")
        Me.cboSProduct.Visible = False
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToOrderColumns = True
        Me.grdAttachment.AllowUserToResizeColumns = False
        Me.grdAttachment.AllowUserToResizeRows = False
        Me.grdAttachment.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.Location = New System.Drawing.Point(604, 405)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(232, 143)
        Me.grdAttachment.TabIndex = 46
        Me.grdAttachment.Visible = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(604, 390)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(232, 23)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "File Detail"
        Me.Label11.Visible = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipProduct
        '
        Me.tooltipProduct.ForeColor = System.Drawing.Color.Black
        '
        'lblProTrial
        '
        Me.lblProTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProTrial.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProTrial.ForeColor = System.Drawing.Color.Red
        Me.lblProTrial.Location = New System.Drawing.Point(819, 60)
        Me.lblProTrial.Name = "lblProTrial"
        Me.lblProTrial.Size = New System.Drawing.Size(176, 13)
        Me.lblProTrial.TabIndex = 49
        Me.lblProTrial.Text = "25 Trial Entries"
        Me.lblProTrial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblProTrial.Visible = False
        '
        'lblProdGridLabel
        '
        Me.lblProdGridLabel.AutoSize = True
        Me.lblProdGridLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblProdGridLabel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdGridLabel.Location = New System.Drawing.Point(34, 59)
        Me.lblProdGridLabel.Name = "lblProdGridLabel"
        Me.lblProdGridLabel.Size = New System.Drawing.Size(94, 18)
        Me.lblProdGridLabel.TabIndex = 512
        Me.lblProdGridLabel.Text = "Product list"
        '
        'utcProduct
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.utcProduct.ActiveTabAppearance = Appearance7
        Me.utcProduct.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.utcProduct.Appearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.White
        Me.utcProduct.ClientAreaAppearance = Appearance13
        Me.utcProduct.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcProduct.Controls.Add(Me.utpcDetails)
        Me.utcProduct.Controls.Add(Me.UltraTabPageControl1)
        Appearance3.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcProduct.HotTrackAppearance = Appearance3
        Me.utcProduct.Location = New System.Drawing.Point(33, 295)
        Me.utcProduct.Name = "utcProduct"
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.utcProduct.SelectedTabAppearance = Appearance4
        Me.utcProduct.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcProduct.Size = New System.Drawing.Size(958, 409)
        Me.utcProduct.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.WindowsXPOffice
        Appearance8.BackColor = System.Drawing.Color.White
        Me.utcProduct.TabHeaderAreaAppearance = Appearance8
        Me.utcProduct.TabIndex = 66489
        Me.utcProduct.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcProduct.TabPadding = New System.Drawing.Size(3, 3)
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "ProductDetails"
        UltraTab1.TabPage = Me.utpcDetails
        UltraTab1.Text = "Details"
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "ProductNotes"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Notes"
        Me.utcProduct.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 382)
        '
        'frmProduct
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 739)
        Me.Controls.Add(Me.UltraSearch)
        Me.Controls.Add(Me.utcProduct)
        Me.Controls.Add(Me.lblProdGridLabel)
        Me.Controls.Add(Me.grdAttachment)
        Me.Controls.Add(Me.cboSProduct)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdProduct)
        Me.Controls.Add(Me.lblProTrial)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmProduct"
        Me.ShowInTaskbar = False
        Me.Text = "Product"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcDetails.ResumeLayout(False)
        Me.utpcDetails.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraSearch.ResumeLayout(False)
        Me.SearchBox.ResumeLayout(False)
        Me.SearchBox.PerformLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcProduct.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
