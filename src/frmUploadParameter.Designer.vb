<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadParameter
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtSelectFileName = New System.Windows.Forms.TextBox
        Me.lblWarning = New System.Windows.Forms.Label
        Me.grdParameter = New System.Windows.Forms.DataGridView
        Me.btnImport = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblParameterType = New System.Windows.Forms.Label
        Me.cboParameterType = New System.Windows.Forms.ComboBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipUpload = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmruploadparam = New System.Windows.Forms.Timer(Me.components)
        Me.btnuploadsample = New System.Windows.Forms.Button
        Me.lbluploadingstatus = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnuploadformat = New System.Windows.Forms.ToolStripButton
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.tspIcon = New System.Windows.Forms.ToolStripLabel
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel
        Me.btnUpload = New System.Windows.Forms.Button
        CType(Me.grdParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSelectFileName
        '
        Me.txtSelectFileName.BackColor = System.Drawing.Color.White
        Me.txtSelectFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectFileName.ForeColor = System.Drawing.Color.Black
        Me.txtSelectFileName.Location = New System.Drawing.Point(153, 98)
        Me.txtSelectFileName.Name = "txtSelectFileName"
        Me.txtSelectFileName.ReadOnly = True
        Me.txtSelectFileName.Size = New System.Drawing.Size(410, 23)
        Me.txtSelectFileName.TabIndex = 1
        Me.tooltipUpload.SetToolTip(Me.txtSelectFileName, "File Name")
        '
        'lblWarning
        '
        Me.lblWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWarning.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Maroon
        Me.lblWarning.Location = New System.Drawing.Point(33, 608)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(958, 64)
        Me.lblWarning.TabIndex = 101
        Me.lblWarning.Text = "Warning"
        '
        'grdParameter
        '
        Me.grdParameter.AllowUserToAddRows = False
        Me.grdParameter.AllowUserToDeleteRows = False
        Me.grdParameter.AllowUserToResizeRows = False
        Me.grdParameter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdParameter.BackgroundColor = System.Drawing.Color.White
        Me.grdParameter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdParameter.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdParameter.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdParameter.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdParameter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdParameter.EnableHeadersVisualStyles = False
        Me.grdParameter.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdParameter.Location = New System.Drawing.Point(33, 143)
        Me.grdParameter.MultiSelect = False
        Me.grdParameter.Name = "grdParameter"
        Me.grdParameter.ReadOnly = True
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdParameter.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdParameter.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdParameter.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdParameter.RowTemplate.Height = 20
        Me.grdParameter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdParameter.Size = New System.Drawing.Size(958, 460)
        Me.grdParameter.TabIndex = 4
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
        Me.btnImport.Location = New System.Drawing.Point(573, 99)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(20, 20)
        Me.btnImport.TabIndex = 2
        Me.tooltipUpload.SetToolTip(Me.btnImport, "Browse")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(33, 97)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(106, 16)
        Me.Label28.TabIndex = 98
        Me.Label28.Text = "File Name"
        '
        'lblParameterType
        '
        Me.lblParameterType.AutoSize = True
        Me.lblParameterType.BackColor = System.Drawing.Color.Transparent
        Me.lblParameterType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameterType.Location = New System.Drawing.Point(33, 70)
        Me.lblParameterType.Name = "lblParameterType"
        Me.lblParameterType.Size = New System.Drawing.Size(112, 16)
        Me.lblParameterType.TabIndex = 102
        Me.lblParameterType.Text = "Parameter Type *"
        '
        'cboParameterType
        '
        Me.cboParameterType.BackColor = System.Drawing.Color.White
        Me.cboParameterType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParameterType.ForeColor = System.Drawing.Color.Black
        Me.cboParameterType.FormattingEnabled = True
        Me.cboParameterType.Location = New System.Drawing.Point(153, 69)
        Me.cboParameterType.Name = "cboParameterType"
        Me.cboParameterType.Size = New System.Drawing.Size(301, 24)
        Me.cboParameterType.TabIndex = 0
        Me.tooltipUpload.SetToolTip(Me.cboParameterType, "Select Parameter Type")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipUpload
        '
        Me.tooltipUpload.ForeColor = System.Drawing.Color.Black
        '
        'tmruploadparam
        '
        Me.tmruploadparam.Interval = 2000
        '
        'btnuploadsample
        '
        Me.btnuploadsample.BackColor = System.Drawing.Color.Red
        Me.btnuploadsample.Location = New System.Drawing.Point(855, 55)
        Me.btnuploadsample.Name = "btnuploadsample"
        Me.btnuploadsample.Size = New System.Drawing.Size(101, 27)
        Me.btnuploadsample.TabIndex = 677
        Me.btnuploadsample.Text = "Upload Sample"
        Me.btnuploadsample.UseVisualStyleBackColor = False
        Me.btnuploadsample.Visible = False
        '
        'lbluploadingstatus
        '
        Me.lbluploadingstatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbluploadingstatus.AutoEllipsis = True
        Me.lbluploadingstatus.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluploadingstatus.ForeColor = System.Drawing.Color.Red
        Me.lbluploadingstatus.Location = New System.Drawing.Point(749, 119)
        Me.lbluploadingstatus.Name = "lbluploadingstatus"
        Me.lbluploadingstatus.Size = New System.Drawing.Size(244, 21)
        Me.lbluploadingstatus.TabIndex = 678
        Me.lbluploadingstatus.Text = "Upload Status"
        Me.lbluploadingstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbluploadingstatus.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Image = My.Resources.Resources.clear2019
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(57, 42)
        Me.btnNew.Text = "Clear"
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
        Me.btnuploadformat.ToolTipText = "Upload Execl Sample (Ctrl U)"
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
        Me.TlStrip.TabIndex = 97
        Me.TlStrip.Text = "ToolStrip"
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
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(235, 40)
        Me.tsptitle.Text = "Upload Parameter"
        '
        'btnUpload
        '
        Me.btnUpload.AutoSize = True
        Me.btnUpload.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpload.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnUpload.Location = New System.Drawing.Point(617, 95)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(77, 28)
        Me.btnUpload.TabIndex = 3
        Me.btnUpload.Text = "Load Data"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'frmUploadParameter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 678)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnuploadsample)
        Me.Controls.Add(Me.cboParameterType)
        Me.Controls.Add(Me.lblParameterType)
        Me.Controls.Add(Me.txtSelectFileName)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.grdParameter)
        Me.Controls.Add(Me.lbluploadingstatus)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmUploadParameter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Upload Parameter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSelectFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents grdParameter As System.Windows.Forms.DataGridView
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblParameterType As System.Windows.Forms.Label
    Friend WithEvents cboParameterType As System.Windows.Forms.ComboBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipUpload As System.Windows.Forms.ToolTip
    Friend WithEvents tmruploadparam As System.Windows.Forms.Timer
    Friend WithEvents btnuploadsample As System.Windows.Forms.Button
    Friend WithEvents lbluploadingstatus As System.Windows.Forms.Label
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnuploadformat As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnUpload As System.Windows.Forms.Button
End Class
