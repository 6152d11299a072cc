Partial Class frmDash_Team
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DoughnutChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement7 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim DoughnutChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect2 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PaintElement8 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        '
        'ucPieChartQuotation
        '
        Me.ucPieChartQuotation.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotation.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y2.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPieChartQuotation.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Y2.Visible = False
        Me.ucPieChartQuotation.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotation.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Z.Visible = False
        Me.ucPieChartQuotation.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotation.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z2.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Z2.Visible = False
        Me.ucPieChartQuotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartQuotation.Border.Color = System.Drawing.Color.White
        Me.ucPieChartQuotation.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartQuotation.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartQuotation.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance1.InnerRadius = 90
        DoughnutChartAppearance1.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartQuotation.DoughnutChart = DoughnutChartAppearance1
        Me.ucPieChartQuotation.Effects.Effects.Add(GradientEffect1)
        Me.ucPieChartQuotation.EmptyChartText = "Data Not Available. "
        Me.ucPieChartQuotation.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartQuotation.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartQuotation.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotation.Legend.Margins.Bottom = 0
        Me.ucPieChartQuotation.Legend.Margins.Left = 80
        Me.ucPieChartQuotation.Legend.Margins.Right = 0
        Me.ucPieChartQuotation.Legend.Margins.Top = 80
        Me.ucPieChartQuotation.Legend.SpanPercentage = 50
        Me.ucPieChartQuotation.Legend.Visible = True
        Me.ucPieChartQuotation.Location = New System.Drawing.Point(345, 312)
        Me.ucPieChartQuotation.Name = "ucPieChartQuotation"
        Me.ucPieChartQuotation.Size = New System.Drawing.Size(611, 315)
        Me.ucPieChartQuotation.TabIndex = 719
        Me.ucPieChartQuotation.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotation.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartQuotation.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblPchartQuotation
        '
        Me.lblPchartQuotation.AutoSize = True
        Me.lblPchartQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartQuotation.ContextMenuStrip = Me.cmsTeamQuotation
        Me.lblPchartQuotation.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartQuotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartQuotation.Location = New System.Drawing.Point(578, 256)
        Me.lblPchartQuotation.Name = "lblPchartQuotation"
        Me.lblPchartQuotation.Size = New System.Drawing.Size(119, 14)
        Me.lblPchartQuotation.TabIndex = 717
        Me.lblPchartQuotation.Text = "Quotation Type ..."
        Me.lblPchartQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsTeamQuotation
        '
        Me.cmsTeamQuotation.BackColor = System.Drawing.Color.White
        Me.cmsTeamQuotation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQuotType, Me.tsmiBrand, Me.tsmiCustomer, Me.tsmiZoom})
        Me.cmsTeamQuotation.Name = "cmsProduct"
        Me.cmsTeamQuotation.Size = New System.Drawing.Size(162, 92)
        '
        'tsmiQuotType
        '
        Me.tsmiQuotType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiQuotType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiQuotType.Name = "tsmiQuotType"
        Me.tsmiQuotType.Size = New System.Drawing.Size(161, 22)
        Me.tsmiQuotType.Text = "Quotation Type"
        Me.tsmiQuotType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiBrand
        '
        Me.tsmiBrand.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiBrand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiBrand.Name = "tsmiBrand"
        Me.tsmiBrand.Size = New System.Drawing.Size(161, 22)
        Me.tsmiBrand.Text = "Brand"
        Me.tsmiBrand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCustomer
        '
        Me.tsmiCustomer.Name = "tsmiCustomer"
        Me.tsmiCustomer.Size = New System.Drawing.Size(161, 22)
        Me.tsmiCustomer.Text = "Customer"
        '
        'tsmiZoom
        '
        Me.tsmiZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiZoom.Name = "tsmiZoom"
        Me.tsmiZoom.Size = New System.Drawing.Size(161, 22)
        Me.tsmiZoom.Text = "Zoom"
        Me.tsmiZoom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ugbSub6
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub6.Appearance = Appearance7
        Me.ugbSub6.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub6.ContentAreaAppearance = Appearance8
        Me.ugbSub6.Controls.Add(Me.lblTaxAmount)
        Me.ugbSub6.Controls.Add(Me.lblTax)
        Me.ugbSub6.Location = New System.Drawing.Point(761, 40)
        Me.ugbSub6.Name = "ugbSub6"
        Me.ugbSub6.Size = New System.Drawing.Size(190, 173)
        Me.ugbSub6.TabIndex = 763
        Me.ugbSub6.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.WindowsVista
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblTaxAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTaxAmount.Location = New System.Drawing.Point(21, 95)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(149, 40)
        Me.lblTaxAmount.TabIndex = 41
        Me.lblTaxAmount.Text = "9999"
        Me.lblTaxAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblTaxAmount, "Pending followup till date")
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblTax.ForeColor = System.Drawing.Color.Black
        Me.lblTax.Location = New System.Drawing.Point(78, 55)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(30, 16)
        Me.lblTax.TabIndex = 40
        Me.lblTax.Text = "Tax"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub8
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance11
        Me.ugbSub8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance12
        Me.ugbSub8.Controls.Add(Me.lblQuotAmount)
        Me.ugbSub8.Controls.Add(Me.lblQuotCount)
        Me.ugbSub8.Controls.Add(Me.lblQuotation)
        Me.ugbSub8.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub8.Name = "ugbSub8"
        Me.ugbSub8.Size = New System.Drawing.Size(190, 173)
        Me.ugbSub8.TabIndex = 765
        Me.ugbSub8.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.WindowsVista
        '
        'lblQuotAmount
        '
        Me.lblQuotAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblQuotAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotAmount.Location = New System.Drawing.Point(26, 119)
        Me.lblQuotAmount.Name = "lblQuotAmount"
        Me.lblQuotAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblQuotAmount.TabIndex = 46
        Me.lblQuotAmount.Text = "Amount"
        Me.lblQuotAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotCount
        '
        Me.lblQuotCount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotCount.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblQuotCount.ForeColor = System.Drawing.Color.Black
        Me.lblQuotCount.Location = New System.Drawing.Point(20, 66)
        Me.lblQuotCount.Name = "lblQuotCount"
        Me.lblQuotCount.Size = New System.Drawing.Size(149, 40)
        Me.lblQuotCount.TabIndex = 45
        Me.lblQuotCount.Text = "9999"
        Me.lblQuotCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblQuotCount, "Quotation in this month")
        '
        'lblQuotation
        '
        Me.lblQuotation.AutoSize = True
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblQuotation.ForeColor = System.Drawing.Color.Black
        Me.lblQuotation.Location = New System.Drawing.Point(58, 26)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 44
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub7
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub7.Appearance = Appearance9
        Me.ugbSub7.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub7.ContentAreaAppearance = Appearance10
        Me.ugbSub7.Controls.Add(Me.lblDiscountAmount)
        Me.ugbSub7.Controls.Add(Me.lblDiscount)
        Me.ugbSub7.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub7.Name = "ugbSub7"
        Me.ugbSub7.Size = New System.Drawing.Size(190, 173)
        Me.ugbSub7.TabIndex = 764
        Me.ugbSub7.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.WindowsVista
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblDiscountAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDiscountAmount.Location = New System.Drawing.Point(21, 94)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.Size = New System.Drawing.Size(149, 40)
        Me.lblDiscountAmount.TabIndex = 43
        Me.lblDiscountAmount.Text = "9999"
        Me.lblDiscountAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblDiscountAmount, "Leads contacted in this month")
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = True
        Me.lblDiscount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscount.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblDiscount.ForeColor = System.Drawing.Color.Black
        Me.lblDiscount.Location = New System.Drawing.Point(64, 56)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(65, 16)
        Me.lblDiscount.TabIndex = 42
        Me.lblDiscount.Text = "Discount"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.lblPieChartProducts)
        Me.UltraTabPageControl6.Controls.Add(Me.ucPieChartProducts)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(147, 1)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1204, 687)
        '
        'lblPieChartProducts
        '
        Me.lblPieChartProducts.AutoSize = True
        Me.lblPieChartProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblPieChartProducts.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPieChartProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPieChartProducts.Location = New System.Drawing.Point(575, 156)
        Me.lblPieChartProducts.Name = "lblPieChartProducts"
        Me.lblPieChartProducts.Size = New System.Drawing.Size(62, 14)
        Me.lblPieChartProducts.TabIndex = 725
        Me.lblPieChartProducts.Text = "Products"
        Me.lblPieChartProducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartProducts
        '
        Me.ucPieChartProducts.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartProducts.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement7.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement7.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartProducts.Axis.PE = PaintElement7
        Me.ucPieChartProducts.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartProducts.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X.LineThickness = 1
        Me.ucPieChartProducts.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.X.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X.Visible = False
        Me.ucPieChartProducts.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartProducts.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X2.LineThickness = 1
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.X2.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X2.Visible = False
        Me.ucPieChartProducts.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Y.LineThickness = 1
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.Y.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y.Visible = False
        Me.ucPieChartProducts.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartProducts.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Y2.LineThickness = 1
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y2.Visible = False
        Me.ucPieChartProducts.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartProducts.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Z.LineThickness = 1
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Z.Visible = False
        Me.ucPieChartProducts.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartProducts.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.Z2.LineThickness = 1
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Z2.Visible = False
        Me.ucPieChartProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartProducts.Border.Color = System.Drawing.Color.White
        Me.ucPieChartProducts.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance2.InnerRadius = 90
        DoughnutChartAppearance2.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartProducts.DoughnutChart = DoughnutChartAppearance2
        Me.ucPieChartProducts.Effects.Effects.Add(GradientEffect2)
        Me.ucPieChartProducts.EmptyChartText = "Data Not Available. "
        Me.ucPieChartProducts.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Legend.Margins.Bottom = 0
        Me.ucPieChartProducts.Legend.Margins.Left = 80
        Me.ucPieChartProducts.Legend.Margins.Right = 0
        Me.ucPieChartProducts.Legend.Margins.Top = 80
        Me.ucPieChartProducts.Legend.SpanPercentage = 50
        Me.ucPieChartProducts.Legend.Visible = True
        Me.ucPieChartProducts.Location = New System.Drawing.Point(297, 186)
        Me.ucPieChartProducts.Name = "ucPieChartProducts"
        Me.ucPieChartProducts.Size = New System.Drawing.Size(611, 315)
        Me.ucPieChartProducts.TabIndex = 724
        Me.ucPieChartProducts.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.ucPcClosure)
        Me.UltraTabPageControl5.Controls.Add(Me.lblPchartClosure)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl5.Controls.Add(Me.ugbSub4)
        Me.UltraTabPageControl5.Controls.Add(Me.ugbSub3)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1204, 687)
        '
        'ucPcClosure
        '
        Me.ucPcClosure.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPcClosure.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement8.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement8.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPcClosure.Axis.PE = PaintElement8
        Me.ucPcClosure.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcClosure.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X.LineThickness = 1
        Me.ucPcClosure.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X.Visible = False
        Me.ucPcClosure.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
    End Sub

End Class
