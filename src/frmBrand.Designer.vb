<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrand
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1871 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.utpcDetails = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblName = New System.Windows.Forms.Label()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblTelephoneNo = New System.Windows.Forms.Label()
        Me.lblMobileNo = New System.Windows.Forms.Label()
        Me.txtbndWebsite = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtbndEmail = New System.Windows.Forms.TextBox()
        Me.lblWebSite = New System.Windows.Forms.Label()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.txtbndContactPerson = New System.Windows.Forms.TextBox()
        Me.txtbndMobileNo = New System.Windows.Forms.TextBox()
        Me.txtbndName = New System.Windows.Forms.TextBox()
        Me.txtbndTelephone = New System.Windows.Forms.TextBox()
        Me.txtbndAddress = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblNotesCount = New System.Windows.Forms.Label()
        Me.txtbndRemarks = New System.Windows.Forms.TextBox()
        Me.lblRemark = New System.Windows.Forms.Label()
        Me.txtbndFaxNo = New System.Windows.Forms.TextBox()
        Me.lblFaxno = New System.Windows.Forms.Label()
        Me.tstrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.grdBrand = New System.Windows.Forms.DataGridView()
        Me.uegbSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchClose = New System.Windows.Forms.Button()
        Me.lblByText = New System.Windows.Forms.Label()
        Me.txtSearchValue = New System.Windows.Forms.TextBox()
        Me.cboSearchText = New System.Windows.Forms.ComboBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSearchproName = New System.Windows.Forms.Label()
        Me.txtSearchName = New System.Windows.Forms.TextBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipBrand = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBrandList = New System.Windows.Forms.Label()
        Me.utcCustomer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.utpcDetails.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.tstrip.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.grdBrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbSearchBox.SuspendLayout()
        Me.SearchBox.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcCustomer.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcDetails
        '
        Me.utpcDetails.AutoScroll = True
        Me.utpcDetails.Controls.Add(Me.lblName)
        Me.utpcDetails.Controls.Add(Me.chkIsActive)
        Me.utpcDetails.Controls.Add(Me.lblAddress)
        Me.utpcDetails.Controls.Add(Me.lblTelephoneNo)
        Me.utpcDetails.Controls.Add(Me.lblMobileNo)
        Me.utpcDetails.Controls.Add(Me.txtbndWebsite)
        Me.utpcDetails.Controls.Add(Me.lblEmail)
        Me.utpcDetails.Controls.Add(Me.txtbndEmail)
        Me.utpcDetails.Controls.Add(Me.lblWebSite)
        Me.utpcDetails.Controls.Add(Me.lblContactPerson)
        Me.utpcDetails.Controls.Add(Me.txtbndContactPerson)
        Me.utpcDetails.Controls.Add(Me.txtbndMobileNo)
        Me.utpcDetails.Controls.Add(Me.txtbndName)
        Me.utpcDetails.Controls.Add(Me.txtbndTelephone)
        Me.utpcDetails.Controls.Add(Me.txtbndAddress)
        Me.utpcDetails.Location = New System.Drawing.Point(1, 26)
        Me.utpcDetails.Name = "utpcDetails"
        Me.utpcDetails.Size = New System.Drawing.Size(956, 386)
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(43, 55)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 16)
        Me.lblName.TabIndex = 1036
        Me.lblName.Text = "Name  *"
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(499, 134)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(121, 25)
        Me.chkIsActive.TabIndex = 9
        Me.chkIsActive.Text = "Is Active"
        Me.tooltipBrand.SetToolTip(Me.chkIsActive, "Activate/Deactivate Brand")
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(43, 124)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(54, 16)
        Me.lblAddress.TabIndex = 1037
        Me.lblAddress.Text = "Address"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.AutoSize = True
        Me.lblTelephoneNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephoneNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephoneNo.Location = New System.Drawing.Point(43, 198)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(107, 16)
        Me.lblTelephoneNo.TabIndex = 1038
        Me.lblTelephoneNo.Text = "Telephone No(s)."
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNo.Location = New System.Drawing.Point(43, 230)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(84, 16)
        Me.lblMobileNo.TabIndex = 1039
        Me.lblMobileNo.Text = "Mobile No(s)."
        '
        'txtbndWebsite
        '
        Me.txtbndWebsite.BackColor = System.Drawing.Color.White
        Me.txtbndWebsite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtbndWebsite.Location = New System.Drawing.Point(606, 83)
        Me.txtbndWebsite.MaxLength = 50
        Me.txtbndWebsite.Name = "txtbndWebsite"
        Me.txtbndWebsite.Size = New System.Drawing.Size(301, 23)
        Me.txtbndWebsite.TabIndex = 7
        Me.tooltipBrand.SetToolTip(Me.txtbndWebsite, "Enter Website")
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(498, 56)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(39, 16)
        Me.lblEmail.TabIndex = 1040
        Me.lblEmail.Text = "Email"
        '
        'txtbndEmail
        '
        Me.txtbndEmail.BackColor = System.Drawing.Color.White
        Me.txtbndEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndEmail.ForeColor = System.Drawing.Color.Black
        Me.txtbndEmail.Location = New System.Drawing.Point(606, 52)
        Me.txtbndEmail.MaxLength = 255
        Me.txtbndEmail.Name = "txtbndEmail"
        Me.txtbndEmail.Size = New System.Drawing.Size(301, 23)
        Me.txtbndEmail.TabIndex = 6
        Me.tooltipBrand.SetToolTip(Me.txtbndEmail, "Enter Email Address")
        '
        'lblWebSite
        '
        Me.lblWebSite.AutoSize = True
        Me.lblWebSite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebSite.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebSite.Location = New System.Drawing.Point(498, 87)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(56, 16)
        Me.lblWebSite.TabIndex = 1041
        Me.lblWebSite.Text = "WebSite"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(43, 86)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(94, 16)
        Me.lblContactPerson.TabIndex = 1042
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtbndContactPerson
        '
        Me.txtbndContactPerson.BackColor = System.Drawing.Color.White
        Me.txtbndContactPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtbndContactPerson.Location = New System.Drawing.Point(151, 83)
        Me.txtbndContactPerson.MaxLength = 100
        Me.txtbndContactPerson.Name = "txtbndContactPerson"
        Me.txtbndContactPerson.Size = New System.Drawing.Size(301, 23)
        Me.txtbndContactPerson.TabIndex = 1
        Me.tooltipBrand.SetToolTip(Me.txtbndContactPerson, "Enter Contact Person")
        '
        'txtbndMobileNo
        '
        Me.txtbndMobileNo.BackColor = System.Drawing.Color.White
        Me.txtbndMobileNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtbndMobileNo.Location = New System.Drawing.Point(151, 227)
        Me.txtbndMobileNo.MaxLength = 255
        Me.txtbndMobileNo.Name = "txtbndMobileNo"
        Me.txtbndMobileNo.Size = New System.Drawing.Size(301, 23)
        Me.txtbndMobileNo.TabIndex = 4
        Me.tooltipBrand.SetToolTip(Me.txtbndMobileNo, "Enter Mobile Number")
        '
        'txtbndName
        '
        Me.txtbndName.BackColor = System.Drawing.Color.White
        Me.txtbndName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndName.ForeColor = System.Drawing.Color.Black
        Me.txtbndName.Location = New System.Drawing.Point(151, 52)
        Me.txtbndName.MaxLength = 100
        Me.txtbndName.Name = "txtbndName"
        Me.txtbndName.Size = New System.Drawing.Size(301, 23)
        Me.txtbndName.TabIndex = 0
        Me.tooltipBrand.SetToolTip(Me.txtbndName, "Enter Brand Name")
        '
        'txtbndTelephone
        '
        Me.txtbndTelephone.BackColor = System.Drawing.Color.White
        Me.txtbndTelephone.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtbndTelephone.Location = New System.Drawing.Point(151, 196)
        Me.txtbndTelephone.MaxLength = 255
        Me.txtbndTelephone.Name = "txtbndTelephone"
        Me.txtbndTelephone.Size = New System.Drawing.Size(301, 23)
        Me.txtbndTelephone.TabIndex = 3
        Me.tooltipBrand.SetToolTip(Me.txtbndTelephone, "Enter Telephone Number")
        '
        'txtbndAddress
        '
        Me.txtbndAddress.BackColor = System.Drawing.Color.White
        Me.txtbndAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndAddress.ForeColor = System.Drawing.Color.Black
        Me.txtbndAddress.Location = New System.Drawing.Point(151, 114)
        Me.txtbndAddress.MaxLength = 255
        Me.txtbndAddress.Multiline = True
        Me.txtbndAddress.Name = "txtbndAddress"
        Me.txtbndAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtbndAddress.Size = New System.Drawing.Size(301, 74)
        Me.txtbndAddress.TabIndex = 2
        Me.tooltipBrand.SetToolTip(Me.txtbndAddress, "Enter Address")
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotesCount)
        Me.UltraTabPageControl1.Controls.Add(Me.txtbndRemarks)
        Me.UltraTabPageControl1.Controls.Add(Me.lblRemark)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(956, 386)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(545, 343)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(368, 17)
        Me.lblNotesCount.TabIndex = 1057
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtbndRemarks
        '
        Me.txtbndRemarks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtbndRemarks.BackColor = System.Drawing.Color.White
        Me.txtbndRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtbndRemarks.Location = New System.Drawing.Point(39, 50)
        Me.txtbndRemarks.Multiline = True
        Me.txtbndRemarks.Name = "txtbndRemarks"
        Me.txtbndRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtbndRemarks.Size = New System.Drawing.Size(874, 284)
        Me.txtbndRemarks.TabIndex = 8
        Me.tooltipBrand.SetToolTip(Me.txtbndRemarks, "Enter Notes if any")
        '
        'lblRemark
        '
        Me.lblRemark.AutoSize = True
        Me.lblRemark.BackColor = System.Drawing.Color.Transparent
        Me.lblRemark.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemark.Location = New System.Drawing.Point(39, 30)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Size = New System.Drawing.Size(40, 16)
        Me.lblRemark.TabIndex = 1056
        Me.lblRemark.Text = "Notes"
        '
        'txtbndFaxNo
        '
        Me.txtbndFaxNo.BackColor = System.Drawing.Color.Maroon
        Me.txtbndFaxNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbndFaxNo.ForeColor = System.Drawing.Color.White
        Me.txtbndFaxNo.Location = New System.Drawing.Point(652, 264)
        Me.txtbndFaxNo.MaxLength = 25
        Me.txtbndFaxNo.Name = "txtbndFaxNo"
        Me.txtbndFaxNo.Size = New System.Drawing.Size(64, 23)
        Me.txtbndFaxNo.TabIndex = 5
        Me.tooltipBrand.SetToolTip(Me.txtbndFaxNo, "Enter Fax No")
        Me.txtbndFaxNo.Visible = False
        '
        'lblFaxno
        '
        Me.lblFaxno.AutoSize = True
        Me.lblFaxno.BackColor = System.Drawing.Color.Maroon
        Me.lblFaxno.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaxno.ForeColor = System.Drawing.Color.White
        Me.lblFaxno.Location = New System.Drawing.Point(544, 267)
        Me.lblFaxno.Name = "lblFaxno"
        Me.lblFaxno.Size = New System.Drawing.Size(67, 16)
        Me.lblFaxno.TabIndex = 1043
        Me.lblFaxno.Text = "Fax No(s)."
        Me.lblFaxno.Visible = False
        '
        'tstrip
        '
        Me.tstrip.BackColor = System.Drawing.Color.White
        Me.tstrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.tstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnShowSearch, Me.tsptitle})
        Me.tstrip.Location = New System.Drawing.Point(0, 0)
        Me.tstrip.Name = "tstrip"
        Me.tstrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tstrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tstrip.Size = New System.Drawing.Size(1028, 52)
        Me.tstrip.TabIndex = 15
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Image = My.Resources.Resources.New2018
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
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
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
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
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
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
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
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
        Me.btnShowSearch.ForeColor = System.Drawing.Color.Black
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
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!)
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(88, 40)
        Me.tsptitle.Text = "Brand"
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblDetails)
        Me.ugbDetails.Controls.Add(Me.lblCustomer)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance14
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(36, 687)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(631, 47)
        Me.ugbDetails.TabIndex = 1016
        Me.ugbDetails.Visible = False
        '
        'lblDisplay
        '
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.Location = New System.Drawing.Point(601, 26)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(288, 18)
        Me.lblDisplay.TabIndex = 673
        Me.lblDisplay.Text = "Name"
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDisplay.Visible = False
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblDetails.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.lblDetails.Location = New System.Drawing.Point(129, 14)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(107, 32)
        Me.lblDetails.TabIndex = 674
        Me.lblDetails.Text = "Details"
        Me.lblDetails.Visible = False
        '
        'lblCustomer
        '
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(29, 14)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(110, 32)
        Me.lblCustomer.TabIndex = 664
        Me.lblCustomer.Text = "Brand"
        Me.lblCustomer.Visible = False
        '
        'grdBrand
        '
        Me.grdBrand.AllowUserToAddRows = False
        Me.grdBrand.AllowUserToDeleteRows = False
        Me.grdBrand.AllowUserToOrderColumns = True
        Me.grdBrand.AllowUserToResizeRows = False
        Me.grdBrand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBrand.BackgroundColor = System.Drawing.Color.White
        Me.grdBrand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBrand.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdBrand.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBrand.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdBrand.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBrand.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdBrand.EnableHeadersVisualStyles = False
        Me.grdBrand.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdBrand.Location = New System.Drawing.Point(33, 78)
        Me.grdBrand.MultiSelect = False
        Me.grdBrand.Name = "grdBrand"
        Me.grdBrand.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBrand.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdBrand.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBrand.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdBrand.RowTemplate.Height = 20
        Me.grdBrand.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBrand.Size = New System.Drawing.Size(958, 180)
        Me.grdBrand.TabIndex = 14
        Me.tooltipBrand.SetToolTip(Me.grdBrand, "Select to view Details")
        '
        'uegbSearchBox
        '
        Me.uegbSearchBox.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.FontData.SizeInPoints = 12.0!
        Me.uegbSearchBox.Appearance = Appearance4
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.uegbSearchBox.ContentAreaAppearance = Appearance12
        Me.uegbSearchBox.Controls.Add(Me.SearchBox)
        Me.uegbSearchBox.ExpandedSize = New System.Drawing.Size(459, 157)
        Me.uegbSearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.uegbSearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Me.uegbSearchBox.ForeColor = System.Drawing.Color.Black
        Appearance222.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance222.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance222.ForeColor = System.Drawing.Color.Black
        Me.uegbSearchBox.HeaderAppearance = Appearance222
        Me.uegbSearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.uegbSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.uegbSearchBox.HeaderCollapsedAppearance = Appearance9
        Appearance187.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance187.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance187.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance187.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance187.FontData.BoldAsString = "False"
        Appearance187.ForeColor = System.Drawing.Color.White
        Me.uegbSearchBox.HeaderExpandedAppearance = Appearance187
        Appearance1871.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.uegbSearchBox.HeaderHotTrackingAppearance = Appearance1871
        Me.uegbSearchBox.Location = New System.Drawing.Point(381, 12)
        Me.uegbSearchBox.Name = "uegbSearchBox"
        Me.uegbSearchBox.Size = New System.Drawing.Size(459, 157)
        Me.uegbSearchBox.TabIndex = 1057
        Me.uegbSearchBox.Text = "Search"
        Me.uegbSearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.uegbSearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.uegbSearchBox.Visible = False
        '
        'SearchBox
        '
        Me.SearchBox.Controls.Add(Me.btnSearchClose)
        Me.SearchBox.Controls.Add(Me.lblByText)
        Me.SearchBox.Controls.Add(Me.txtSearchValue)
        Me.SearchBox.Controls.Add(Me.cboSearchText)
        Me.SearchBox.Controls.Add(Me.btnShowAll)
        Me.SearchBox.Controls.Add(Me.btnSearch)
        Me.SearchBox.Controls.Add(Me.lblSearchproName)
        Me.SearchBox.Controls.Add(Me.txtSearchName)
        Me.SearchBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchBox.Location = New System.Drawing.Point(3, 26)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(453, 128)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(411, 5)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 66790
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'lblByText
        '
        Me.lblByText.AutoSize = True
        Me.lblByText.BackColor = System.Drawing.Color.Transparent
        Me.lblByText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblByText.ForeColor = System.Drawing.Color.Black
        Me.lblByText.Location = New System.Drawing.Point(24, 45)
        Me.lblByText.Name = "lblByText"
        Me.lblByText.Size = New System.Drawing.Size(50, 16)
        Me.lblByText.TabIndex = 66789
        Me.lblByText.Text = "By Text"
        '
        'txtSearchValue
        '
        Me.txtSearchValue.BackColor = System.Drawing.Color.White
        Me.txtSearchValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchValue.ForeColor = System.Drawing.Color.Black
        Me.txtSearchValue.Location = New System.Drawing.Point(241, 42)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(157, 23)
        Me.txtSearchValue.TabIndex = 12
        Me.tooltipBrand.SetToolTip(Me.txtSearchValue, "Enter text to Search")
        '
        'cboSearchText
        '
        Me.cboSearchText.BackColor = System.Drawing.Color.White
        Me.cboSearchText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchText.ForeColor = System.Drawing.Color.Black
        Me.cboSearchText.FormattingEnabled = True
        Me.cboSearchText.Location = New System.Drawing.Point(87, 41)
        Me.cboSearchText.Name = "cboSearchText"
        Me.cboSearchText.Size = New System.Drawing.Size(148, 24)
        Me.cboSearchText.TabIndex = 11
        Me.tooltipBrand.SetToolTip(Me.cboSearchText, "Search By Text")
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
        Me.btnShowAll.Location = New System.Drawing.Point(27, 85)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 28)
        Me.btnShowAll.TabIndex = 14
        Me.btnShowAll.Text = "Show All"
        Me.tooltipBrand.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.AutoSize = True
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(323, 85)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 13
        Me.btnSearch.Text = "Search"
        Me.tooltipBrand.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'lblSearchproName
        '
        Me.lblSearchproName.AutoSize = True
        Me.lblSearchproName.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchproName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchproName.Location = New System.Drawing.Point(24, 13)
        Me.lblSearchproName.Name = "lblSearchproName"
        Me.lblSearchproName.Size = New System.Drawing.Size(41, 16)
        Me.lblSearchproName.TabIndex = 66786
        Me.lblSearchproName.Text = "Name"
        '
        'txtSearchName
        '
        Me.txtSearchName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.Location = New System.Drawing.Point(87, 11)
        Me.txtSearchName.MaxLength = 100
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(311, 23)
        Me.txtSearchName.TabIndex = 10
        Me.tooltipBrand.SetToolTip(Me.txtSearchName, "Enter Brand Name")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'lblBrandList
        '
        Me.lblBrandList.AutoSize = True
        Me.lblBrandList.BackColor = System.Drawing.Color.Transparent
        Me.lblBrandList.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrandList.Location = New System.Drawing.Point(33, 59)
        Me.lblBrandList.Name = "lblBrandList"
        Me.lblBrandList.Size = New System.Drawing.Size(84, 18)
        Me.lblBrandList.TabIndex = 66477
        Me.lblBrandList.Text = "Brand List"
        '
        'utcCustomer
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcCustomer.ActiveTabAppearance = Appearance2
        Me.utcCustomer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.SizeInPoints = 10.0!
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.utcCustomer.Appearance = Appearance3
        Appearance21.BackColor = System.Drawing.Color.White
        Me.utcCustomer.ClientAreaAppearance = Appearance21
        Me.utcCustomer.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcCustomer.Controls.Add(Me.utpcDetails)
        Me.utcCustomer.Controls.Add(Me.UltraTabPageControl1)
        Appearance11.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcCustomer.HotTrackAppearance = Appearance11
        Me.utcCustomer.Location = New System.Drawing.Point(33, 291)
        Me.utcCustomer.Name = "utcCustomer"
        Appearance216.FontData.BoldAsString = "False"
        Appearance216.ForeColor = System.Drawing.Color.Black
        Me.utcCustomer.SelectedTabAppearance = Appearance216
        Me.utcCustomer.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcCustomer.Size = New System.Drawing.Size(958, 413)
        Me.utcCustomer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance6.BackColor = System.Drawing.Color.White
        Me.utcCustomer.TabHeaderAreaAppearance = Appearance6
        Me.utcCustomer.TabIndex = 66478
        Me.utcCustomer.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcCustomer.TabPadding = New System.Drawing.Size(3, 3)
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "Details"
        UltraTab2.TabPage = Me.utpcDetails
        UltraTab2.Text = "Details"
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "Notes"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Notes"
        Me.utcCustomer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(956, 386)
        '
        'frmBrand
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblBrandList)
        Me.Controls.Add(Me.uegbSearchBox)
        Me.Controls.Add(Me.tstrip)
        Me.Controls.Add(Me.utcCustomer)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.grdBrand)
        Me.Controls.Add(Me.txtbndFaxNo)
        Me.Controls.Add(Me.lblFaxno)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmBrand"
        Me.ShowInTaskbar = False
        Me.Text = "Brand"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcDetails.ResumeLayout(False)
        Me.utpcDetails.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.tstrip.ResumeLayout(False)
        Me.tstrip.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.grdBrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbSearchBox.ResumeLayout(False)
        Me.SearchBox.ResumeLayout(False)
        Me.SearchBox.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcCustomer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents grdBrand As System.Windows.Forms.DataGridView
    Friend WithEvents txtbndWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtbndEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtbndFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtbndContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtbndMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtbndTelephone As System.Windows.Forms.TextBox
    Friend WithEvents txtbndAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtbndName As System.Windows.Forms.TextBox
    Friend WithEvents lblFaxno As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents lblWebSite As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblMobileNo As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNo As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtbndRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblRemark As System.Windows.Forms.Label
    Friend WithEvents uegbSearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSearchproName As System.Windows.Forms.Label
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents tooltipBrand As System.Windows.Forms.ToolTip
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblByText As System.Windows.Forms.Label
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblBrandList As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents utcCustomer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcDetails As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label
End Class
