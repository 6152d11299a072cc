<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZoomDetails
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
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.tsddbOptions = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAggregate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton
        Me.tsbFieldChooser = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tsbFontPlus = New System.Windows.Forms.ToolStripButton
        Me.tsbFontMinus = New System.Windows.Forms.ToolStripButton
        Me.pnlReportsTitle = New System.Windows.Forms.Panel
        Me.pbReports = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ultragrdZoomDetails = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.excelExportsDash = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.TlStrip.SuspendLayout()
        Me.pnlReportsTitle.SuspendLayout()
        CType(Me.pbReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultragrdZoomDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbOptions, Me.tsbExportToExcel, Me.tsbFieldChooser, Me.btnClose, Me.tsbFontPlus, Me.tsbFontMinus})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TlStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TlStrip.Size = New System.Drawing.Size(1028, 52)
        Me.TlStrip.TabIndex = 8
        '
        'tsddbOptions
        '
        Me.tsddbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFilter, Me.tsmiGroup, Me.tsmiAggregate})
        Me.tsddbOptions.ForeColor = System.Drawing.Color.Black
        Me.tsddbOptions.Image = Global.QuotationTracker.My.Resources.Resources.SmartReport_2018
        Me.tsddbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbOptions.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsddbOptions.Name = "tsddbOptions"
        Me.tsddbOptions.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsddbOptions.Size = New System.Drawing.Size(113, 40)
        Me.tsddbOptions.Text = "Smart Report"
        Me.tsddbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsddbOptions.ToolTipText = "Smart Report (Ctrl S)"
        '
        'tsmiFilter
        '
        Me.tsmiFilter.BackColor = System.Drawing.Color.White
        Me.tsmiFilter.Name = "tsmiFilter"
        Me.tsmiFilter.Size = New System.Drawing.Size(152, 22)
        Me.tsmiFilter.Text = "Filter"
        Me.tsmiFilter.ToolTipText = "filter"
        '
        'tsmiGroup
        '
        Me.tsmiGroup.BackColor = System.Drawing.Color.White
        Me.tsmiGroup.Name = "tsmiGroup"
        Me.tsmiGroup.Size = New System.Drawing.Size(152, 22)
        Me.tsmiGroup.Text = "Group"
        Me.tsmiGroup.ToolTipText = "group"
        '
        'tsmiAggregate
        '
        Me.tsmiAggregate.BackColor = System.Drawing.Color.White
        Me.tsmiAggregate.Name = "tsmiAggregate"
        Me.tsmiAggregate.Size = New System.Drawing.Size(152, 22)
        Me.tsmiAggregate.Text = "Aggregate"
        Me.tsmiAggregate.ToolTipText = "aggreate"
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.ForeColor = System.Drawing.Color.Black
        Me.tsbExportToExcel.Image = Global.QuotationTracker.My.Resources.Resources.Excel_2018_new
        Me.tsbExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportToExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbExportToExcel.Size = New System.Drawing.Size(118, 42)
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsbExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbExportToExcel.ToolTipText = "Export To Excel (Ctrl E)"
        '
        'tsbFieldChooser
        '
        Me.tsbFieldChooser.ForeColor = System.Drawing.Color.Black
        Me.tsbFieldChooser.Image = Global.QuotationTracker.My.Resources.Resources.Column_c2018
        Me.tsbFieldChooser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFieldChooser.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFieldChooser.Name = "tsbFieldChooser"
        Me.tsbFieldChooser.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFieldChooser.Size = New System.Drawing.Size(103, 40)
        Me.tsbFieldChooser.Text = "Field Chooser"
        Me.tsbFieldChooser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbFieldChooser.ToolTipText = "Field Chooser (Ctrl F)"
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
        'tsbFontPlus
        '
        Me.tsbFontPlus.Image = Global.QuotationTracker.My.Resources.Resources._2020_aPlus
        Me.tsbFontPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFontPlus.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFontPlus.Name = "tsbFontPlus"
        Me.tsbFontPlus.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFontPlus.Size = New System.Drawing.Size(77, 40)
        Me.tsbFontPlus.Text = "Increase"
        Me.tsbFontPlus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbFontMinus
        '
        Me.tsbFontMinus.Image = Global.QuotationTracker.My.Resources.Resources._2020_aMinus
        Me.tsbFontMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFontMinus.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbFontMinus.Name = "tsbFontMinus"
        Me.tsbFontMinus.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbFontMinus.Size = New System.Drawing.Size(81, 40)
        Me.tsbFontMinus.Text = "Decrease"
        Me.tsbFontMinus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlReportsTitle
        '
        Me.pnlReportsTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlReportsTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.pnlReportsTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlReportsTitle.Controls.Add(Me.pbReports)
        Me.pnlReportsTitle.Controls.Add(Me.lblTitle)
        Me.pnlReportsTitle.Location = New System.Drawing.Point(0, 52)
        Me.pnlReportsTitle.Name = "pnlReportsTitle"
        Me.pnlReportsTitle.Size = New System.Drawing.Size(1029, 55)
        Me.pnlReportsTitle.TabIndex = 1141
        '
        'pbReports
        '
        Me.pbReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.pbReports.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.zoom_2020
        Me.pbReports.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbReports.Location = New System.Drawing.Point(28, 11)
        Me.pbReports.Name = "pbReports"
        Me.pbReports.Size = New System.Drawing.Size(30, 30)
        Me.pbReports.TabIndex = 1138
        Me.pbReports.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 14.25!)
        Me.lblTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitle.Location = New System.Drawing.Point(74, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(60, 22)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Name"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ultragrdZoomDetails
        '
        Me.ultragrdZoomDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.White
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.BorderColor = System.Drawing.Color.Gainsboro
        Me.ultragrdZoomDetails.DisplayLayout.Appearance = Appearance25
        Me.ultragrdZoomDetails.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance26.ForeColor = System.Drawing.Color.White
        Me.ultragrdZoomDetails.DisplayLayout.CaptionAppearance = Appearance26
        Me.ultragrdZoomDetails.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.Appearance = Appearance27
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance28
        Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.Gray
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance29.ForeColor = System.Drawing.Color.DimGray
        Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.PromptAppearance = Appearance29
        Me.ultragrdZoomDetails.DisplayLayout.MaxColScrollRegions = 1
        Me.ultragrdZoomDetails.DisplayLayout.MaxRowScrollRegions = 1
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Appearance30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultragrdZoomDetails.DisplayLayout.Override.ActiveCellAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.Color.LightGray
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.ultragrdZoomDetails.DisplayLayout.Override.ActiveRowAppearance = Appearance31
        Me.ultragrdZoomDetails.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ultragrdZoomDetails.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.ultragrdZoomDetails.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Me.ultragrdZoomDetails.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.False
        Me.ultragrdZoomDetails.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.ultragrdZoomDetails.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ultragrdZoomDetails.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance32.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.ultragrdZoomDetails.DisplayLayout.Override.CardAreaAppearance = Appearance32
        Appearance33.BorderColor = System.Drawing.Color.Silver
        Appearance33.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.ultragrdZoomDetails.DisplayLayout.Override.CellAppearance = Appearance33
        Me.ultragrdZoomDetails.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ultragrdZoomDetails.DisplayLayout.Override.CellPadding = 0
        Me.ultragrdZoomDetails.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.Gray
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.FontData.SizeInPoints = 9.0!
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Left"
        Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.ultragrdZoomDetails.DisplayLayout.Override.RowAppearance = Appearance13
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ultragrdZoomDetails.DisplayLayout.Override.RowSelectorAppearance = Appearance1
        Me.ultragrdZoomDetails.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ultragrdZoomDetails.DisplayLayout.Override.TemplateAddRowAppearance = Appearance2
        Me.ultragrdZoomDetails.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ultragrdZoomDetails.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ultragrdZoomDetails.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ultragrdZoomDetails.Location = New System.Drawing.Point(12, 114)
        Me.ultragrdZoomDetails.Name = "ultragrdZoomDetails"
        Me.ultragrdZoomDetails.Size = New System.Drawing.Size(1004, 539)
        Me.ultragrdZoomDetails.TabIndex = 1142
        '
        'excelExportsDash
        '
        '
        'frmZoomDetails
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 667)
        Me.Controls.Add(Me.ultragrdZoomDetails)
        Me.Controls.Add(Me.pnlReportsTitle)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmZoomDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "More Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.pnlReportsTitle.ResumeLayout(False)
        Me.pnlReportsTitle.PerformLayout()
        CType(Me.pbReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultragrdZoomDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsddbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAggregate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFieldChooser As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFontPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFontMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlReportsTitle As System.Windows.Forms.Panel
    Friend WithEvents pbReports As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ultragrdZoomDetails As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents excelExportsDash As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
End Class
