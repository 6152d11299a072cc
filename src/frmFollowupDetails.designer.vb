<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupDetails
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.utpcFollowup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblNotesCount = New System.Windows.Forms.Label
        Me.txtFupRemarks = New System.Windows.Forms.TextBox
        Me.dtpFupDate = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshFollowupType = New System.Windows.Forms.Button
        Me.dtpFupTime = New System.Windows.Forms.DateTimePicker
        Me.btnAddFollowupType = New System.Windows.Forms.Button
        Me.cboFupType = New System.Windows.Forms.ComboBox
        Me.cboRemindBefore = New System.Windows.Forms.ComboBox
        Me.lblFupDate = New System.Windows.Forms.Label
        Me.lblBefore = New System.Windows.Forms.Label
        Me.lblFupTime = New System.Windows.Forms.Label
        Me.chkRemindme = New System.Windows.Forms.CheckBox
        Me.lblFuptype = New System.Windows.Forms.Label
        Me.lblNextFupRemarks = New System.Windows.Forms.Label
        Me.lblfupRemarks = New System.Windows.Forms.Label
        Me.lblNextFupTime = New System.Windows.Forms.Label
        Me.lblNextfupDate = New System.Windows.Forms.Label
        Me.lblNextFollowUpDetails = New System.Windows.Forms.Label
        Me.txtNextFupRemarks = New System.Windows.Forms.TextBox
        Me.dtpNextFupDate = New System.Windows.Forms.DateTimePicker
        Me.dtpNextFupTime = New System.Windows.Forms.DateTimePicker
        Me.utpcHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdFollowup = New System.Windows.Forms.DataGridView
        Me.lblFollowupDetails = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.toottipFollowupDetail = New System.Windows.Forms.ToolTip(Me.components)
        Me.errFupDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.utcFupDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblTitleName = New System.Windows.Forms.Label
        Me.utpcFollowup.SuspendLayout()
        Me.utpcHistory.SuspendLayout()
        CType(Me.grdFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.errFupDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcFupDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcFupDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcFollowup
        '
        Me.utpcFollowup.AutoScroll = True
        Me.utpcFollowup.Controls.Add(Me.lblNotesCount)
        Me.utpcFollowup.Controls.Add(Me.txtFupRemarks)
        Me.utpcFollowup.Controls.Add(Me.dtpFupDate)
        Me.utpcFollowup.Controls.Add(Me.btnRefreshFollowupType)
        Me.utpcFollowup.Controls.Add(Me.dtpFupTime)
        Me.utpcFollowup.Controls.Add(Me.btnAddFollowupType)
        Me.utpcFollowup.Controls.Add(Me.cboFupType)
        Me.utpcFollowup.Controls.Add(Me.cboRemindBefore)
        Me.utpcFollowup.Controls.Add(Me.lblFupDate)
        Me.utpcFollowup.Controls.Add(Me.lblBefore)
        Me.utpcFollowup.Controls.Add(Me.lblFupTime)
        Me.utpcFollowup.Controls.Add(Me.chkRemindme)
        Me.utpcFollowup.Controls.Add(Me.lblFuptype)
        Me.utpcFollowup.Controls.Add(Me.lblNextFupRemarks)
        Me.utpcFollowup.Controls.Add(Me.lblfupRemarks)
        Me.utpcFollowup.Controls.Add(Me.lblNextFupTime)
        Me.utpcFollowup.Controls.Add(Me.lblNextfupDate)
        Me.utpcFollowup.Controls.Add(Me.lblNextFollowUpDetails)
        Me.utpcFollowup.Controls.Add(Me.txtNextFupRemarks)
        Me.utpcFollowup.Controls.Add(Me.dtpNextFupDate)
        Me.utpcFollowup.Controls.Add(Me.dtpNextFupTime)
        Me.utpcFollowup.Location = New System.Drawing.Point(1, 30)
        Me.utpcFollowup.Name = "utpcFollowup"
        Me.utpcFollowup.Size = New System.Drawing.Size(584, 356)
        '
        'lblNotesCount
        '
        Me.lblNotesCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotesCount.Location = New System.Drawing.Point(100, 190)
        Me.lblNotesCount.Name = "lblNotesCount"
        Me.lblNotesCount.Size = New System.Drawing.Size(301, 18)
        Me.lblNotesCount.TabIndex = 108
        Me.lblNotesCount.Text = "0/1000"
        Me.lblNotesCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFupRemarks
        '
        Me.txtFupRemarks.BackColor = System.Drawing.Color.White
        Me.txtFupRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtFupRemarks.Location = New System.Drawing.Point(101, 90)
        Me.txtFupRemarks.MaxLength = 255
        Me.txtFupRemarks.Multiline = True
        Me.txtFupRemarks.Name = "txtFupRemarks"
        Me.txtFupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFupRemarks.Size = New System.Drawing.Size(301, 93)
        Me.txtFupRemarks.TabIndex = 6
        Me.toottipFollowupDetail.SetToolTip(Me.txtFupRemarks, "Enter Followup Remarks")
        '
        'dtpFupDate
        '
        Me.dtpFupDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFupDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpFupDate.CustomFormat = ""
        Me.dtpFupDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFupDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFupDate.Location = New System.Drawing.Point(101, 33)
        Me.dtpFupDate.Name = "dtpFupDate"
        Me.dtpFupDate.Size = New System.Drawing.Size(106, 23)
        Me.dtpFupDate.TabIndex = 1
        Me.toottipFollowupDetail.SetToolTip(Me.dtpFupDate, "Enter Followup Date")
        '
        'btnRefreshFollowupType
        '
        Me.btnRefreshFollowupType.BackgroundImage = My.Resources.Resources.bRefresh2018
        Me.btnRefreshFollowupType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRefreshFollowupType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRefreshFollowupType.FlatAppearance.BorderSize = 0
        Me.btnRefreshFollowupType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnRefreshFollowupType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshFollowupType.Font = New System.Drawing.Font("Wingdings 3", 12.0!)
        Me.btnRefreshFollowupType.Location = New System.Drawing.Point(380, 65)
        Me.btnRefreshFollowupType.Name = "btnRefreshFollowupType"
        Me.btnRefreshFollowupType.Size = New System.Drawing.Size(16, 16)
        Me.btnRefreshFollowupType.TabIndex = 5
        Me.toottipFollowupDetail.SetToolTip(Me.btnRefreshFollowupType, "Refresh Followup Type List")
        Me.btnRefreshFollowupType.UseVisualStyleBackColor = True
        '
        'dtpFupTime
        '
        Me.dtpFupTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFupTime.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpFupTime.CustomFormat = "HH:mm tt"
        Me.dtpFupTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFupTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFupTime.Location = New System.Drawing.Point(256, 33)
        Me.dtpFupTime.Name = "dtpFupTime"
        Me.dtpFupTime.ShowUpDown = True
        Me.dtpFupTime.Size = New System.Drawing.Size(90, 23)
        Me.dtpFupTime.TabIndex = 2
        Me.toottipFollowupDetail.SetToolTip(Me.dtpFupTime, "Enter Followup Time")
        '
        'btnAddFollowupType
        '
        Me.btnAddFollowupType.BackgroundImage = My.Resources.Resources.bAdd2018
        Me.btnAddFollowupType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAddFollowupType.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAddFollowupType.FlatAppearance.BorderSize = 0
        Me.btnAddFollowupType.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnAddFollowupType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddFollowupType.Font = New System.Drawing.Font("Wingdings 2", 12.0!)
        Me.btnAddFollowupType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddFollowupType.Location = New System.Drawing.Point(354, 65)
        Me.btnAddFollowupType.Name = "btnAddFollowupType"
        Me.btnAddFollowupType.Size = New System.Drawing.Size(16, 16)
        Me.btnAddFollowupType.TabIndex = 4
        Me.toottipFollowupDetail.SetToolTip(Me.btnAddFollowupType, "Add Followup Type")
        Me.btnAddFollowupType.UseVisualStyleBackColor = True
        '
        'cboFupType
        '
        Me.cboFupType.BackColor = System.Drawing.Color.White
        Me.cboFupType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFupType.ForeColor = System.Drawing.Color.Black
        Me.cboFupType.FormattingEnabled = True
        Me.cboFupType.Location = New System.Drawing.Point(101, 61)
        Me.cboFupType.Name = "cboFupType"
        Me.cboFupType.Size = New System.Drawing.Size(245, 24)
        Me.cboFupType.TabIndex = 3
        Me.toottipFollowupDetail.SetToolTip(Me.cboFupType, "Select Followup Type")
        '
        'cboRemindBefore
        '
        Me.cboRemindBefore.BackColor = System.Drawing.Color.White
        Me.cboRemindBefore.Enabled = False
        Me.cboRemindBefore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRemindBefore.ForeColor = System.Drawing.Color.Black
        Me.cboRemindBefore.FormattingEnabled = True
        Me.cboRemindBefore.Location = New System.Drawing.Point(274, 279)
        Me.cboRemindBefore.Name = "cboRemindBefore"
        Me.cboRemindBefore.Size = New System.Drawing.Size(86, 24)
        Me.cboRemindBefore.TabIndex = 10
        Me.toottipFollowupDetail.SetToolTip(Me.cboRemindBefore, "Select Remind Before")
        '
        'lblFupDate
        '
        Me.lblFupDate.AutoSize = True
        Me.lblFupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblFupDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFupDate.Location = New System.Drawing.Point(33, 36)
        Me.lblFupDate.Name = "lblFupDate"
        Me.lblFupDate.Size = New System.Drawing.Size(34, 16)
        Me.lblFupDate.TabIndex = 12
        Me.lblFupDate.Text = "Date"
        '
        'lblBefore
        '
        Me.lblBefore.AutoSize = True
        Me.lblBefore.BackColor = System.Drawing.Color.Transparent
        Me.lblBefore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBefore.Location = New System.Drawing.Point(228, 283)
        Me.lblBefore.Name = "lblBefore"
        Me.lblBefore.Size = New System.Drawing.Size(45, 16)
        Me.lblBefore.TabIndex = 30
        Me.lblBefore.Text = "Before"
        '
        'lblFupTime
        '
        Me.lblFupTime.AutoSize = True
        Me.lblFupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblFupTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFupTime.Location = New System.Drawing.Point(213, 36)
        Me.lblFupTime.Name = "lblFupTime"
        Me.lblFupTime.Size = New System.Drawing.Size(37, 16)
        Me.lblFupTime.TabIndex = 13
        Me.lblFupTime.Text = "Time"
        '
        'chkRemindme
        '
        Me.chkRemindme.AutoSize = True
        Me.chkRemindme.BackColor = System.Drawing.Color.Transparent
        Me.chkRemindme.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemindme.Location = New System.Drawing.Point(101, 282)
        Me.chkRemindme.Name = "chkRemindme"
        Me.chkRemindme.Size = New System.Drawing.Size(91, 20)
        Me.chkRemindme.TabIndex = 9
        Me.chkRemindme.Text = "Remind Me"
        Me.toottipFollowupDetail.SetToolTip(Me.chkRemindme, "Remind Me")
        Me.chkRemindme.UseVisualStyleBackColor = False
        '
        'lblFuptype
        '
        Me.lblFuptype.AutoSize = True
        Me.lblFuptype.BackColor = System.Drawing.Color.Transparent
        Me.lblFuptype.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuptype.Location = New System.Drawing.Point(33, 63)
        Me.lblFuptype.Name = "lblFuptype"
        Me.lblFuptype.Size = New System.Drawing.Size(36, 16)
        Me.lblFuptype.TabIndex = 14
        Me.lblFuptype.Text = "Type"
        '
        'lblNextFupRemarks
        '
        Me.lblNextFupRemarks.AutoSize = True
        Me.lblNextFupRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFupRemarks.ForeColor = System.Drawing.Color.Red
        Me.lblNextFupRemarks.Location = New System.Drawing.Point(27, 324)
        Me.lblNextFupRemarks.Name = "lblNextFupRemarks"
        Me.lblNextFupRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblNextFupRemarks.TabIndex = 23
        Me.lblNextFupRemarks.Text = "Notes"
        Me.lblNextFupRemarks.Visible = False
        '
        'lblfupRemarks
        '
        Me.lblfupRemarks.AutoSize = True
        Me.lblfupRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblfupRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfupRemarks.Location = New System.Drawing.Point(33, 93)
        Me.lblfupRemarks.Name = "lblfupRemarks"
        Me.lblfupRemarks.Size = New System.Drawing.Size(40, 16)
        Me.lblfupRemarks.TabIndex = 15
        Me.lblfupRemarks.Text = "Notes"
        '
        'lblNextFupTime
        '
        Me.lblNextFupTime.AutoSize = True
        Me.lblNextFupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFupTime.Location = New System.Drawing.Point(227, 255)
        Me.lblNextFupTime.Name = "lblNextFupTime"
        Me.lblNextFupTime.Size = New System.Drawing.Size(37, 16)
        Me.lblNextFupTime.TabIndex = 22
        Me.lblNextFupTime.Text = "Time"
        '
        'lblNextfupDate
        '
        Me.lblNextfupDate.AutoSize = True
        Me.lblNextfupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblNextfupDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextfupDate.Location = New System.Drawing.Point(33, 255)
        Me.lblNextfupDate.Name = "lblNextfupDate"
        Me.lblNextfupDate.Size = New System.Drawing.Size(34, 16)
        Me.lblNextfupDate.TabIndex = 21
        Me.lblNextfupDate.Text = "Date"
        '
        'lblNextFollowUpDetails
        '
        Me.lblNextFollowUpDetails.AutoSize = True
        Me.lblNextFollowUpDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFollowUpDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFollowUpDetails.Location = New System.Drawing.Point(33, 221)
        Me.lblNextFollowUpDetails.Name = "lblNextFollowUpDetails"
        Me.lblNextFollowUpDetails.Size = New System.Drawing.Size(100, 16)
        Me.lblNextFollowUpDetails.TabIndex = 17
        Me.lblNextFollowUpDetails.Text = "Next Follow Up"
        '
        'txtNextFupRemarks
        '
        Me.txtNextFupRemarks.BackColor = System.Drawing.Color.Red
        Me.txtNextFupRemarks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNextFupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFupRemarks.Location = New System.Drawing.Point(95, 322)
        Me.txtNextFupRemarks.MaxLength = 255
        Me.txtNextFupRemarks.Multiline = True
        Me.txtNextFupRemarks.Name = "txtNextFupRemarks"
        Me.txtNextFupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFupRemarks.Size = New System.Drawing.Size(301, 18)
        Me.txtNextFupRemarks.TabIndex = 11
        Me.toottipFollowupDetail.SetToolTip(Me.txtNextFupRemarks, "Enter Next Followup Remarks")
        Me.txtNextFupRemarks.Visible = False
        '
        'dtpNextFupDate
        '
        Me.dtpNextFupDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupDate.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpNextFupDate.CustomFormat = ""
        Me.dtpNextFupDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNextFupDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNextFupDate.Location = New System.Drawing.Point(101, 251)
        Me.dtpNextFupDate.Name = "dtpNextFupDate"
        Me.dtpNextFupDate.Size = New System.Drawing.Size(121, 23)
        Me.dtpNextFupDate.TabIndex = 7
        Me.toottipFollowupDetail.SetToolTip(Me.dtpNextFupDate, "Enter Next Followup Date")
        '
        'dtpNextFupTime
        '
        Me.dtpNextFupTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupTime.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpNextFupTime.CustomFormat = "HH:mm tt"
        Me.dtpNextFupTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNextFupTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextFupTime.Location = New System.Drawing.Point(274, 251)
        Me.dtpNextFupTime.Name = "dtpNextFupTime"
        Me.dtpNextFupTime.ShowUpDown = True
        Me.dtpNextFupTime.Size = New System.Drawing.Size(86, 23)
        Me.dtpNextFupTime.TabIndex = 8
        Me.toottipFollowupDetail.SetToolTip(Me.dtpNextFupTime, "Enter Next Followup Time")
        '
        'utpcHistory
        '
        Me.utpcHistory.AutoScroll = True
        Me.utpcHistory.Controls.Add(Me.grdFollowup)
        Me.utpcHistory.Controls.Add(Me.lblFollowupDetails)
        Me.utpcHistory.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcHistory.Name = "utpcHistory"
        Me.utpcHistory.Size = New System.Drawing.Size(584, 356)
        '
        'grdFollowup
        '
        Me.grdFollowup.AllowUserToAddRows = False
        Me.grdFollowup.AllowUserToDeleteRows = False
        Me.grdFollowup.AllowUserToOrderColumns = True
        Me.grdFollowup.AllowUserToResizeRows = False
        Me.grdFollowup.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowup.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowup.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFollowup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowup.EnableHeadersVisualStyles = False
        Me.grdFollowup.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdFollowup.Location = New System.Drawing.Point(26, 49)
        Me.grdFollowup.MultiSelect = False
        Me.grdFollowup.Name = "grdFollowup"
        Me.grdFollowup.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowup.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdFollowup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowup.Size = New System.Drawing.Size(529, 289)
        Me.grdFollowup.TabIndex = 605
        '
        'lblFollowupDetails
        '
        Me.lblFollowupDetails.AutoSize = True
        Me.lblFollowupDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFollowupDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollowupDetails.Location = New System.Drawing.Point(25, 17)
        Me.lblFollowupDetails.Name = "lblFollowupDetails"
        Me.lblFollowupDetails.Size = New System.Drawing.Size(74, 16)
        Me.lblFollowupDetails.TabIndex = 16
        Me.lblFollowupDetails.Text = "Follow Ups"
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(610, 50)
        Me.TlStrip.TabIndex = 118
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = My.Resources.Resources.Save2018
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(57, 40)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Save (Ctrl S)"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 38)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close (Esc)"
        '
        'toottipFollowupDetail
        '
        Me.toottipFollowupDetail.ForeColor = System.Drawing.Color.Black
        '
        'errFupDetails
        '
        Me.errFupDetails.ContainerControl = Me
        '
        'utcFupDetails
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.utcFupDetails.ActiveTabAppearance = Appearance4
        Me.utcFupDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.utcFupDetails.Appearance = Appearance5
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.utcFupDetails.ClientAreaAppearance = Appearance7
        Me.utcFupDetails.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcFupDetails.Controls.Add(Me.utpcFollowup)
        Me.utcFupDetails.Controls.Add(Me.utpcHistory)
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcFupDetails.HotTrackAppearance = Appearance6
        Me.utcFupDetails.Location = New System.Drawing.Point(12, 120)
        Me.utcFupDetails.Name = "utcFupDetails"
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.utcFupDetails.SelectedTabAppearance = Appearance1
        Me.utcFupDetails.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcFupDetails.Size = New System.Drawing.Size(586, 387)
        Me.utcFupDetails.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Appearance2.BackColor = System.Drawing.Color.White
        Me.utcFupDetails.TabHeaderAreaAppearance = Appearance2
        Me.utcFupDetails.TabIndex = 511
        Me.utcFupDetails.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        Me.utcFupDetails.TabPadding = New System.Drawing.Size(5, 5)
        UltraTab1.FixedWidth = 125
        UltraTab1.Key = "Followup"
        UltraTab1.TabPage = Me.utpcFollowup
        UltraTab1.Text = "Follow Up"
        UltraTab2.FixedWidth = 125
        UltraTab2.Key = "History"
        UltraTab2.TabPage = Me.utpcHistory
        UltraTab2.Text = "History"
        Me.utcFupDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.utcFupDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(584, 356)
        '
        'lblTitleName
        '
        Me.lblTitleName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleName.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleName.Location = New System.Drawing.Point(12, 70)
        Me.lblTitleName.Name = "lblTitleName"
        Me.lblTitleName.Size = New System.Drawing.Size(585, 30)
        Me.lblTitleName.TabIndex = 512
        Me.lblTitleName.Text = "Name"
        '
        'frmFollowupDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(610, 522)
        Me.Controls.Add(Me.lblTitleName)
        Me.Controls.Add(Me.utcFupDetails)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Followup Details"
        Me.utpcFollowup.ResumeLayout(False)
        Me.utpcFollowup.PerformLayout()
        Me.utpcHistory.ResumeLayout(False)
        Me.utpcHistory.PerformLayout()
        CType(Me.grdFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errFupDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcFupDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcFupDetails.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblfupRemarks As System.Windows.Forms.Label
    Friend WithEvents lblFuptype As System.Windows.Forms.Label
    Friend WithEvents lblFupTime As System.Windows.Forms.Label
    Friend WithEvents lblFupDate As System.Windows.Forms.Label
    Friend WithEvents txtFupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents cboFupType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFupTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFupDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFollowupDetails As System.Windows.Forms.Label
    Friend WithEvents lblNextFollowUpDetails As System.Windows.Forms.Label
    Friend WithEvents lblNextFupRemarks As System.Windows.Forms.Label
    Friend WithEvents lblNextFupTime As System.Windows.Forms.Label
    Friend WithEvents lblNextfupDate As System.Windows.Forms.Label
    Friend WithEvents txtNextFupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtpNextFupTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNextFupDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRemindme As System.Windows.Forms.CheckBox
    Friend WithEvents lblBefore As System.Windows.Forms.Label
    Friend WithEvents cboRemindBefore As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshFollowupType As System.Windows.Forms.Button
    Friend WithEvents btnAddFollowupType As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents toottipFollowupDetail As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents errFupDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents utcFupDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcFollowup As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcHistory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdFollowup As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitleName As System.Windows.Forms.Label
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label
End Class
