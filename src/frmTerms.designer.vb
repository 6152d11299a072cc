<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerms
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnShowSearch = New System.Windows.Forms.ToolStripButton
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.tsddbMore = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiCreateCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTermsList = New System.Windows.Forms.Label
        Me.grdTerms = New System.Windows.Forms.DataGridView
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.grdTermsDetails = New System.Windows.Forms.DataGridView
        Me.lblTermsDeatils = New System.Windows.Forms.Label
        Me.btnMnuTerms = New System.Windows.Forms.Button
        Me.cmsTerms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmTermsAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTermsEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTermsDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTipTerms = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.ultraSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnSearchClose = New System.Windows.Forms.Button
        Me.lblSearchName = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTermsDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTerms.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraSearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose, Me.btnShowSearch, Me.tsptitle, Me.tsddbMore})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 21
        '
        'btnNew
        '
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
        Me.tsptitle.Size = New System.Drawing.Size(90, 40)
        Me.tsptitle.Text = "Terms"
        '
        'tsddbMore
        '
        Me.tsddbMore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCreateCopy})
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
        Me.tsmiCreateCopy.Size = New System.Drawing.Size(141, 22)
        Me.tsmiCreateCopy.Text = "Create Copy"
        Me.tsmiCreateCopy.ToolTipText = "create copy"
        '
        'lblTermsList
        '
        Me.lblTermsList.AutoSize = True
        Me.lblTermsList.BackColor = System.Drawing.Color.Transparent
        Me.lblTermsList.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTermsList.Location = New System.Drawing.Point(26, 77)
        Me.lblTermsList.Name = "lblTermsList"
        Me.lblTermsList.Size = New System.Drawing.Size(86, 18)
        Me.lblTermsList.TabIndex = 66480
        Me.lblTermsList.Text = "Terms List"
        '
        'grdTerms
        '
        Me.grdTerms.AllowUserToAddRows = False
        Me.grdTerms.AllowUserToDeleteRows = False
        Me.grdTerms.AllowUserToOrderColumns = True
        Me.grdTerms.AllowUserToResizeRows = False
        Me.grdTerms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTerms.BackgroundColor = System.Drawing.Color.White
        Me.grdTerms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTerms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTerms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTerms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdTerms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTerms.EnableHeadersVisualStyles = False
        Me.grdTerms.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTerms.Location = New System.Drawing.Point(26, 96)
        Me.grdTerms.MultiSelect = False
        Me.grdTerms.Name = "grdTerms"
        Me.grdTerms.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTerms.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTerms.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTerms.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdTerms.RowTemplate.Height = 20
        Me.grdTerms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTerms.Size = New System.Drawing.Size(958, 180)
        Me.grdTerms.TabIndex = 66479
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(125, 304)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(301, 23)
        Me.txtName.TabIndex = 66482
        Me.ToolTipTerms.SetToolTip(Me.txtName, "Enter Term Name")
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(48, 307)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(53, 16)
        Me.lblName.TabIndex = 66481
        Me.lblName.Text = "Name *"
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.chkIsActive.Location = New System.Drawing.Point(48, 342)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIsActive.Size = New System.Drawing.Size(92, 27)
        Me.chkIsActive.TabIndex = 66483
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipTerms.SetToolTip(Me.chkIsActive, "IsActive")
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'grdTermsDetails
        '
        Me.grdTermsDetails.AllowUserToAddRows = False
        Me.grdTermsDetails.AllowUserToDeleteRows = False
        Me.grdTermsDetails.AllowUserToOrderColumns = True
        Me.grdTermsDetails.AllowUserToResizeRows = False
        Me.grdTermsDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTermsDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdTermsDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdTermsDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdTermsDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTermsDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdTermsDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTermsDetails.EnableHeadersVisualStyles = False
        Me.grdTermsDetails.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdTermsDetails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdTermsDetails.Location = New System.Drawing.Point(26, 442)
        Me.grdTermsDetails.MultiSelect = False
        Me.grdTermsDetails.Name = "grdTermsDetails"
        Me.grdTermsDetails.ReadOnly = True
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTermsDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdTermsDetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdTermsDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdTermsDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTermsDetails.Size = New System.Drawing.Size(958, 222)
        Me.grdTermsDetails.TabIndex = 66484
        Me.grdTermsDetails.TabStop = False
        Me.ToolTipTerms.SetToolTip(Me.grdTermsDetails, "Terms Details")
        '
        'lblTermsDeatils
        '
        Me.lblTermsDeatils.BackColor = System.Drawing.Color.Transparent
        Me.lblTermsDeatils.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTermsDeatils.Location = New System.Drawing.Point(26, 423)
        Me.lblTermsDeatils.Name = "lblTermsDeatils"
        Me.lblTermsDeatils.Size = New System.Drawing.Size(303, 16)
        Me.lblTermsDeatils.TabIndex = 66486
        Me.lblTermsDeatils.Text = "Terms Details"
        '
        'btnMnuTerms
        '
        Me.btnMnuTerms.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMnuTerms.BackgroundImage = My.Resources.Resources.more2018_a
        Me.btnMnuTerms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMnuTerms.ContextMenuStrip = Me.cmsTerms
        Me.btnMnuTerms.FlatAppearance.BorderSize = 0
        Me.btnMnuTerms.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnMnuTerms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMnuTerms.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMnuTerms.Location = New System.Drawing.Point(960, 415)
        Me.btnMnuTerms.Name = "btnMnuTerms"
        Me.btnMnuTerms.Size = New System.Drawing.Size(24, 24)
        Me.btnMnuTerms.TabIndex = 66485
        Me.ToolTipTerms.SetToolTip(Me.btnMnuTerms, "Terms Details (Ctrl +)")
        Me.btnMnuTerms.UseVisualStyleBackColor = True
        '
        'cmsTerms
        '
        Me.cmsTerms.BackColor = System.Drawing.Color.White
        Me.cmsTerms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTermsAdd, Me.tsmTermsEdit, Me.tsmTermsDelete})
        Me.cmsTerms.Name = "cmsQuotationDetails"
        Me.cmsTerms.Size = New System.Drawing.Size(149, 70)
        '
        'tsmTermsAdd
        '
        Me.tsmTermsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmTermsAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmTermsAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmTermsAdd.Name = "tsmTermsAdd"
        Me.tsmTermsAdd.Size = New System.Drawing.Size(148, 22)
        Me.tsmTermsAdd.Text = "Add Terms"
        Me.tsmTermsAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmTermsEdit
        '
        Me.tsmTermsEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmTermsEdit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmTermsEdit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmTermsEdit.Name = "tsmTermsEdit"
        Me.tsmTermsEdit.Size = New System.Drawing.Size(148, 22)
        Me.tsmTermsEdit.Text = "Edit Terms"
        Me.tsmTermsEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmTermsDelete
        '
        Me.tsmTermsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmTermsDelete.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmTermsDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmTermsDelete.Name = "tsmTermsDelete"
        Me.tsmTermsDelete.Size = New System.Drawing.Size(148, 22)
        Me.tsmTermsDelete.Text = "Delete Terms"
        Me.tsmTermsDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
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
        Me.btnShowAll.Location = New System.Drawing.Point(18, 62)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 28)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.ToolTipTerms.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = False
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
        Me.btnSearch.Location = New System.Drawing.Point(348, 62)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 28)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.ToolTipTerms.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'txtSearchName
        '
        Me.txtSearchName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.Location = New System.Drawing.Point(98, 20)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(325, 23)
        Me.txtSearchName.TabIndex = 12
        Me.ToolTipTerms.SetToolTip(Me.txtSearchName, "Enter Name to search")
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
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ultraSearchBox.ContentAreaAppearance = Appearance1
        Me.ultraSearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultraSearchBox.ExpandedSize = New System.Drawing.Size(489, 140)
        Me.ultraSearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.ultraSearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.Search_w_2018
        Me.ultraSearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.Search_w_2018
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.ultraSearchBox.HeaderAppearance = Appearance9
        Me.ultraSearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4Thick
        Me.ultraSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderCollapsedAppearance = Appearance2
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderExpandedAppearance = Appearance10
        Appearance3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ultraSearchBox.HeaderHotTrackingAppearance = Appearance3
        Me.ultraSearchBox.Location = New System.Drawing.Point(340, 12)
        Me.ultraSearchBox.Name = "ultraSearchBox"
        Me.ultraSearchBox.Size = New System.Drawing.Size(489, 140)
        Me.ultraSearchBox.TabIndex = 66487
        Me.ultraSearchBox.Text = "Search"
        Me.ultraSearchBox.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultraSearchBox.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultraSearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.ultraSearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchClose)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchName)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 26)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(483, 111)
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
        Me.btnSearchClose.Location = New System.Drawing.Point(441, 13)
        Me.btnSearchClose.Name = "btnSearchClose"
        Me.btnSearchClose.Size = New System.Drawing.Size(35, 29)
        Me.btnSearchClose.TabIndex = 22
        Me.btnSearchClose.Text = "r"
        Me.btnSearchClose.UseVisualStyleBackColor = True
        '
        'lblSearchName
        '
        Me.lblSearchName.AutoSize = True
        Me.lblSearchName.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchName.Location = New System.Drawing.Point(15, 20)
        Me.lblSearchName.Name = "lblSearchName"
        Me.lblSearchName.Size = New System.Drawing.Size(41, 16)
        Me.lblSearchName.TabIndex = 1
        Me.lblSearchName.Text = "Name"
        '
        'frmTerms
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 741)
        Me.Controls.Add(Me.ultraSearchBox)
        Me.Controls.Add(Me.grdTermsDetails)
        Me.Controls.Add(Me.lblTermsDeatils)
        Me.Controls.Add(Me.btnMnuTerms)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblTermsList)
        Me.Controls.Add(Me.grdTerms)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmTerms"
        Me.Text = "Terms"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTermsDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTerms.ResumeLayout(False)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraSearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblTermsList As System.Windows.Forms.Label
    Friend WithEvents grdTerms As System.Windows.Forms.DataGridView
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents grdTermsDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblTermsDeatils As System.Windows.Forms.Label
    Friend WithEvents btnMnuTerms As System.Windows.Forms.Button
    Friend WithEvents cmsTerms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmTermsAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTermsEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTermsDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTipTerms As System.Windows.Forms.ToolTip
    Friend WithEvents ultraSearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchName As System.Windows.Forms.Label
    Friend WithEvents tsddbMore As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiCreateCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
End Class
