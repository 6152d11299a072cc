<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadEnquiry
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnuploadformat = New System.Windows.Forms.ToolStripButton
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel
        Me.grdEnquiry = New System.Windows.Forms.DataGridView
        Me.btnImport = New System.Windows.Forms.Button
        Me.txtSelectFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblWarning = New System.Windows.Forms.Label
        Me.tooltipUpload = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLastRowNumber = New System.Windows.Forms.TextBox
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.cboTeam = New System.Windows.Forms.ComboBox
        Me.rdbtnAuto = New System.Windows.Forms.RadioButton
        Me.rdbtnLastRow = New System.Windows.Forms.RadioButton
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblAssignedTo = New System.Windows.Forms.Label
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnuploadsample = New System.Windows.Forms.Button
        Me.Tmrupload = New System.Windows.Forms.Timer(Me.components)
        Me.lbluploadingstatus = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblTeam = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnSave, Me.btnClose, Me.btnuploadformat, Me.tspIcon, Me.tsptitle})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 26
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
        Me.btnSave.Image = My.Resources.Resources.upload2022
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(68, 40)
        Me.btnSave.Text = "Upload"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Upload (Ctrl P)"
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
        'btnuploadformat
        '
        Me.btnuploadformat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnuploadformat.Image = My.Resources.Resources.excelup_2018_b
        Me.btnuploadformat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnuploadformat.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnuploadformat.Name = "btnuploadformat"
        Me.btnuploadformat.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnuploadformat.Size = New System.Drawing.Size(110, 40)
        Me.btnuploadformat.Text = "Upload Format"
        Me.btnuploadformat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnuploadformat.ToolTipText = "Excel upload sample (Ctrl U)"
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(183, 40)
        Me.tsptitle.Text = "Upload Leads"
        '
        'tspIcon
        '
        Me.tspIcon.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tspIcon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspIcon.Image = My.Resources.Resources.OrgMenu2018a
        Me.tspIcon.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tspIcon.Name = "tspIcon"
        Me.tspIcon.Size = New System.Drawing.Size(22, 40)
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToResizeRows = False
        Me.grdEnquiry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdEnquiry.Location = New System.Drawing.Point(33, 224)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdEnquiry.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdEnquiry.RowTemplate.Height = 20
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(958, 381)
        Me.grdEnquiry.TabIndex = 8
        '
        'btnImport
        '
        Me.btnImport.BackgroundImage = My.Resources.Resources.bFolder2018
        Me.btnImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnImport.FlatAppearance.BorderSize = 0
        Me.btnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(532, 94)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(20, 20)
        Me.btnImport.TabIndex = 2
        Me.tooltipUpload.SetToolTip(Me.btnImport, "Browse")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'txtSelectFileName
        '
        Me.txtSelectFileName.BackColor = System.Drawing.Color.White
        Me.txtSelectFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectFileName.ForeColor = System.Drawing.Color.Black
        Me.txtSelectFileName.Location = New System.Drawing.Point(112, 93)
        Me.txtSelectFileName.Name = "txtSelectFileName"
        Me.txtSelectFileName.ReadOnly = True
        Me.txtSelectFileName.Size = New System.Drawing.Size(410, 23)
        Me.txtSelectFileName.TabIndex = 1
        Me.tooltipUpload.SetToolTip(Me.txtSelectFileName, "File Name")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "File Name"
        '
        'lblWarning
        '
        Me.lblWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWarning.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Maroon
        Me.lblWarning.Location = New System.Drawing.Point(33, 609)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(958, 64)
        Me.lblWarning.TabIndex = 30
        Me.lblWarning.Text = "Warning"
        '
        'tooltipUpload
        '
        Me.tooltipUpload.ForeColor = System.Drawing.Color.Black
        '
        'txtLastRowNumber
        '
        Me.txtLastRowNumber.BackColor = System.Drawing.Color.White
        Me.txtLastRowNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastRowNumber.ForeColor = System.Drawing.Color.Black
        Me.txtLastRowNumber.Location = New System.Drawing.Point(756, 91)
        Me.txtLastRowNumber.Name = "txtLastRowNumber"
        Me.txtLastRowNumber.Size = New System.Drawing.Size(90, 23)
        Me.txtLastRowNumber.TabIndex = 5
        Me.tooltipUpload.SetToolTip(Me.txtLastRowNumber, "Enter last row")
        '
        'cboEmployee
        '
        Me.cboEmployee.BackColor = System.Drawing.Color.White
        Me.cboEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(112, 122)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(410, 24)
        Me.cboEmployee.TabIndex = 6
        Me.tooltipUpload.SetToolTip(Me.cboEmployee, "Please select Employee from the list")
        Me.cboEmployee.Visible = False
        '
        'cboTeam
        '
        Me.cboTeam.BackColor = System.Drawing.Color.Maroon
        Me.cboTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(880, 96)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(99, 24)
        Me.cboTeam.TabIndex = 679
        Me.tooltipUpload.SetToolTip(Me.cboTeam, "Please select Team from the list")
        Me.cboTeam.Visible = False
        '
        'rdbtnAuto
        '
        Me.rdbtnAuto.AutoSize = True
        Me.rdbtnAuto.BackColor = System.Drawing.Color.Transparent
        Me.rdbtnAuto.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtnAuto.Location = New System.Drawing.Point(605, 92)
        Me.rdbtnAuto.Name = "rdbtnAuto"
        Me.rdbtnAuto.Size = New System.Drawing.Size(52, 20)
        Me.rdbtnAuto.TabIndex = 3
        Me.rdbtnAuto.TabStop = True
        Me.rdbtnAuto.Text = "Auto"
        Me.rdbtnAuto.UseVisualStyleBackColor = False
        '
        'rdbtnLastRow
        '
        Me.rdbtnLastRow.AutoSize = True
        Me.rdbtnLastRow.BackColor = System.Drawing.Color.Transparent
        Me.rdbtnLastRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtnLastRow.Location = New System.Drawing.Point(665, 92)
        Me.rdbtnLastRow.Name = "rdbtnLastRow"
        Me.rdbtnLastRow.Size = New System.Drawing.Size(78, 20)
        Me.rdbtnLastRow.TabIndex = 4
        Me.rdbtnLastRow.TabStop = True
        Me.rdbtnLastRow.Text = "Last Row"
        Me.rdbtnLastRow.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.AutoSize = True
        Me.lblAssignedTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignedTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedTo.Location = New System.Drawing.Point(33, 126)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.Size = New System.Drawing.Size(76, 16)
        Me.lblAssignedTo.TabIndex = 34
        Me.lblAssignedTo.Text = "Assign To *"
        Me.lblAssignedTo.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.AutoSize = True
        Me.btnUpload.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpload.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnUpload.Location = New System.Drawing.Point(112, 163)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(77, 28)
        Me.btnUpload.TabIndex = 7
        Me.btnUpload.Text = "Load Data"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'btnuploadsample
        '
        Me.btnuploadsample.BackColor = System.Drawing.Color.Red
        Me.btnuploadsample.Location = New System.Drawing.Point(880, 60)
        Me.btnuploadsample.Name = "btnuploadsample"
        Me.btnuploadsample.Size = New System.Drawing.Size(101, 27)
        Me.btnuploadsample.TabIndex = 676
        Me.btnuploadsample.Text = "Upload Sample"
        Me.btnuploadsample.UseVisualStyleBackColor = False
        Me.btnuploadsample.Visible = False
        '
        'Tmrupload
        '
        Me.Tmrupload.Interval = 2000
        '
        'lbluploadingstatus
        '
        Me.lbluploadingstatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbluploadingstatus.AutoEllipsis = True
        Me.lbluploadingstatus.BackColor = System.Drawing.Color.White
        Me.lbluploadingstatus.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluploadingstatus.ForeColor = System.Drawing.Color.Red
        Me.lbluploadingstatus.Location = New System.Drawing.Point(669, 198)
        Me.lbluploadingstatus.Name = "lbluploadingstatus"
        Me.lbluploadingstatus.Size = New System.Drawing.Size(323, 21)
        Me.lbluploadingstatus.TabIndex = 677
        Me.lbluploadingstatus.Text = "Upload Lead"
        Me.lbluploadingstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbluploadingstatus.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(33, 67)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(34, 16)
        Me.lblDate.TabIndex = 678
        Me.lblDate.Text = "Date"
        '
        'dtpDate
        '
        Me.dtpDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpDate.CustomFormat = ""
        Me.dtpDate.Enabled = False
        Me.dtpDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(112, 64)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(101, 23)
        Me.dtpDate.TabIndex = 0
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTeam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.ForeColor = System.Drawing.Color.Maroon
        Me.lblTeam.Location = New System.Drawing.Point(889, 139)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(53, 16)
        Me.lblTeam.TabIndex = 680
        Me.lblTeam.Text = "Team *"
        Me.lblTeam.Visible = False
        '
        'frmUploadEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 678)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lbluploadingstatus)
        Me.Controls.Add(Me.btnuploadsample)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.cboEmployee)
        Me.Controls.Add(Me.lblAssignedTo)
        Me.Controls.Add(Me.txtLastRowNumber)
        Me.Controls.Add(Me.rdbtnLastRow)
        Me.Controls.Add(Me.rdbtnAuto)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.txtSelectFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.btnImport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmUploadEnquiry"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Upload Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents txtSelectFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents tooltipUpload As System.Windows.Forms.ToolTip
    Friend WithEvents rdbtnAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnLastRow As System.Windows.Forms.RadioButton
    Friend WithEvents txtLastRowNumber As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignedTo As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnuploadsample As System.Windows.Forms.Button
    Friend WithEvents Tmrupload As System.Windows.Forms.Timer
    Friend WithEvents btnuploadformat As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbluploadingstatus As System.Windows.Forms.Label
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label

End Class
