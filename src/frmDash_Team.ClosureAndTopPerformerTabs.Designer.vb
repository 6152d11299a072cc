Partial Class frmDash_Team
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DoughnutChartAppearance5 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance()
        Dim GradientEffect5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.LineThickness = 1
        Me.ucPcClosure.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.X2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.X2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.X2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X2.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.X2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.ucPcClosure.Axis.X2.Visible = False
        Me.ucPcClosure.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPcClosure.Axis.Y.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Y.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.LineThickness = 1
        Me.ucPcClosure.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Y.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Y.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.Y.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.ucPcClosure.Axis.Y.Visible = False
        Me.ucPcClosure.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Y2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.LineThickness = 1
        Me.ucPcClosure.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.Y2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.ucPcClosure.Axis.Y2.Visible = False
        Me.ucPcClosure.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcClosure.Axis.Z.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Z.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.LineThickness = 1
        Me.ucPcClosure.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Z.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Z.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.ucPcClosure.Axis.Z.Visible = False
        Me.ucPcClosure.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Z2.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Z2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.LineThickness = 1
        Me.ucPcClosure.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.ucPcClosure.Axis.Z2.Visible = False
        Me.ucPcClosure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPcClosure.Border.Color = System.Drawing.Color.White
        Me.ucPcClosure.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ModelStyle = CType(4, Infragistics.UltraChart.Shared.Styles.ColorModels)
        DoughnutChartAppearance5.InnerRadius = 90
        DoughnutChartAppearance5.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPcClosure.DoughnutChart = DoughnutChartAppearance5
        Me.ucPcClosure.Effects.Effects.Add(GradientEffect5)
        Me.ucPcClosure.EmptyChartText = "Data Not Available. "
        Me.ucPcClosure.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Legend.Margins.Bottom = 0
        Me.ucPcClosure.Legend.Margins.Left = 80
        Me.ucPcClosure.Legend.Margins.Right = 0
        Me.ucPcClosure.Legend.Margins.Top = 80
        Me.ucPcClosure.Legend.SpanPercentage = 50
        Me.ucPcClosure.Legend.Visible = True
        Me.ucPcClosure.Location = New System.Drawing.Point(304, 277)
        Me.ucPcClosure.Name = "ucPcClosure"
        Me.ucPcClosure.Size = New System.Drawing.Size(732, 315)
        Me.ucPcClosure.TabIndex = 787
        Me.ucPcClosure.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPcClosure.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblPchartClosure
        '
        Me.lblPchartClosure.AutoSize = True
        Me.lblPchartClosure.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartClosure.ContextMenuStrip = Me.cmsClosure
        Me.lblPchartClosure.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartClosure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartClosure.Location = New System.Drawing.Point(584, 226)
        Me.lblPchartClosure.Name = "lblPchartClosure"
        Me.lblPchartClosure.Size = New System.Drawing.Size(71, 14)
        Me.lblPchartClosure.TabIndex = 786
        Me.lblPchartClosure.Text = "Closure ..."
        Me.lblPchartClosure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsClosure
        '
        Me.cmsClosure.BackColor = System.Drawing.Color.White
        Me.cmsClosure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmsClosure.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiClosure, Me.tsmiWon, Me.tsmiLost, Me.tsmiCancel, Me.tsmiClosureZoom})
        Me.cmsClosure.Name = "cmsProduct"
        Me.cmsClosure.Size = New System.Drawing.Size(114, 114)
        '
        'tsmiClosure
        '
        Me.tsmiClosure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiClosure.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiClosure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiClosure.Name = "tsmiClosure"
        Me.tsmiClosure.Size = New System.Drawing.Size(113, 22)
        Me.tsmiClosure.Text = "Closure"
        Me.tsmiClosure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiWon
        '
        Me.tsmiWon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiWon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiWon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiWon.Name = "tsmiWon"
        Me.tsmiWon.Size = New System.Drawing.Size(113, 22)
        Me.tsmiWon.Text = "Won"
        Me.tsmiWon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiLost
        '
        Me.tsmiLost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiLost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiLost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiLost.Name = "tsmiLost"
        Me.tsmiLost.Size = New System.Drawing.Size(113, 22)
        Me.tsmiLost.Text = "Lost"
        Me.tsmiLost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCancel
        '
        Me.tsmiCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCancel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCancel.Name = "tsmiCancel"
        Me.tsmiCancel.Size = New System.Drawing.Size(113, 22)
        Me.tsmiCancel.Text = "Cancel"
        Me.tsmiCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiClosureZoom
        '
        Me.tsmiClosureZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiClosureZoom.Name = "tsmiClosureZoom"
        Me.tsmiClosureZoom.Size = New System.Drawing.Size(113, 22)
        Me.tsmiClosureZoom.Text = "Zoom"
        '
        'UltraGroupBox1
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.UltraGroupBox1.Appearance = Appearance10
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007Ribbon
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance11
        Me.UltraGroupBox1.Controls.Add(Me.lblCancelLeads)
        Me.UltraGroupBox1.Controls.Add(Me.lblCancel)
        Me.UltraGroupBox1.Controls.Add(Me.lblCancelAmount)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(756, 41)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(190, 151)
        Me.UltraGroupBox1.TabIndex = 781
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblCancelLeads
        '
        Me.lblCancelLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblCancelLeads.ForeColor = System.Drawing.Color.Black
        Me.lblCancelLeads.Location = New System.Drawing.Point(20, 49)
        Me.lblCancelLeads.Name = "lblCancelLeads"
        Me.lblCancelLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblCancelLeads.TabIndex = 29
        Me.lblCancelLeads.Text = "9999"
        Me.lblCancelLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCancel
        '
        Me.lblCancel.AutoSize = True
        Me.lblCancel.BackColor = System.Drawing.Color.Transparent
        Me.lblCancel.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblCancel.ForeColor = System.Drawing.Color.Black
        Me.lblCancel.Location = New System.Drawing.Point(68, 18)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(52, 16)
        Me.lblCancel.TabIndex = 28
        Me.lblCancel.Text = "Cancel"
        Me.lblCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCancelAmount
        '
        Me.lblCancelAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblCancelAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCancelAmount.Location = New System.Drawing.Point(25, 102)
        Me.lblCancelAmount.Name = "lblCancelAmount"
        Me.lblCancelAmount.Size = New System.Drawing.Size(139, 33)
        Me.lblCancelAmount.TabIndex = 30
        Me.lblCancelAmount.Text = "Amount"
        Me.lblCancelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub4
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub4.Appearance = Appearance12
        Me.ugbSub4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007Ribbon
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub4.ContentAreaAppearance = Appearance13
        Me.ugbSub4.Controls.Add(Me.lblLostAmount)
        Me.ugbSub4.Controls.Add(Me.lblLostLeads)
        Me.ugbSub4.Controls.Add(Me.lblLost)
        Me.ugbSub4.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub4.Name = "ugbSub4"
        Me.ugbSub4.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub4.TabIndex = 766
        Me.ugbSub4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblLostAmount
        '
        Me.lblLostAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblLostAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblLostAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLostAmount.Location = New System.Drawing.Point(29, 103)
        Me.lblLostAmount.Name = "lblLostAmount"
        Me.lblLostAmount.Size = New System.Drawing.Size(133, 33)
        Me.lblLostAmount.TabIndex = 45
        Me.lblLostAmount.Text = "Amount"
        Me.lblLostAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLostLeads
        '
        Me.lblLostLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblLostLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblLostLeads.ForeColor = System.Drawing.Color.Red
        Me.lblLostLeads.Location = New System.Drawing.Point(21, 53)
        Me.lblLostLeads.Name = "lblLostLeads"
        Me.lblLostLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblLostLeads.TabIndex = 44
        Me.lblLostLeads.Text = "9999"
        Me.lblLostLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblLostLeads, "Lost Leads in this month")
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.BackColor = System.Drawing.Color.Transparent
        Me.lblLost.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblLost.ForeColor = System.Drawing.Color.Black
        Me.lblLost.Location = New System.Drawing.Point(77, 19)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(36, 16)
        Me.lblLost.TabIndex = 43
        Me.lblLost.Text = "Lost"
        Me.lblLost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub3
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance14.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub3.Appearance = Appearance14
        Me.ugbSub3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007Ribbon
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance15.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub3.ContentAreaAppearance = Appearance15
        Me.ugbSub3.Controls.Add(Me.lblWonAmount)
        Me.ugbSub3.Controls.Add(Me.lblWonLeads)
        Me.ugbSub3.Controls.Add(Me.lblWon)
        Me.ugbSub3.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub3.Name = "ugbSub3"
        Me.ugbSub3.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub3.TabIndex = 765
        Me.ugbSub3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblWonAmount
        '
        Me.lblWonAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblWonAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblWonAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWonAmount.Location = New System.Drawing.Point(28, 103)
        Me.lblWonAmount.Name = "lblWonAmount"
        Me.lblWonAmount.Size = New System.Drawing.Size(133, 33)
        Me.lblWonAmount.TabIndex = 42
        Me.lblWonAmount.Text = "Amount"
        Me.lblWonAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWonLeads
        '
        Me.lblWonLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblWonLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblWonLeads.ForeColor = System.Drawing.Color.Black
        Me.lblWonLeads.Location = New System.Drawing.Point(20, 53)
        Me.lblWonLeads.Name = "lblWonLeads"
        Me.lblWonLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblWonLeads.TabIndex = 41
        Me.lblWonLeads.Text = "9999"
        Me.lblWonLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblWonLeads, "Won Leads in this month")
        '
        'lblWon
        '
        Me.lblWon.AutoSize = True
        Me.lblWon.BackColor = System.Drawing.Color.Transparent
        Me.lblWon.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblWon.ForeColor = System.Drawing.Color.Black
        Me.lblWon.Location = New System.Drawing.Point(76, 19)
        Me.lblWon.Name = "lblWon"
        Me.lblWon.Size = New System.Drawing.Size(36, 16)
        Me.lblWon.TabIndex = 40
        Me.lblWon.Text = "Won"
        Me.lblWon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.ugbTopPerformer)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1204, 687)
        '
        'ugbTopPerformer
        '
        Me.ugbTopPerformer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbTopPerformer.Appearance = Appearance7
        Me.ugbTopPerformer.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2007Ribbon
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbTopPerformer.ContentAreaAppearance = Appearance3
        Me.ugbTopPerformer.Controls.Add(Me.grdTopPerformer)
        Me.ugbTopPerformer.Controls.Add(Me.pnlTitleSub1)
        Me.ugbTopPerformer.Controls.Add(Me.pnlLine1)
        Me.ugbTopPerformer.Location = New System.Drawing.Point(67, 42)
        Me.ugbTopPerformer.Name = "ugbTopPerformer"
        Me.ugbTopPerformer.Size = New System.Drawing.Size(1079, 562)
        Me.ugbTopPerformer.TabIndex = 762
        Me.ugbTopPerformer.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'grdTopPerformer
        '
        Me.grdTopPerformer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Appearance5.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdTopPerformer.DisplayLayout.Appearance = Appearance5
        Me.grdTopPerformer.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.grdTopPerformer.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdTopPerformer.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdTopPerformer.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Never
        Appearance8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformer.DisplayLayout.GroupByBox.Appearance = Appearance8
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdTopPerformer.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.grdTopPerformer.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.Control
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdTopPerformer.DisplayLayout.GroupByBox.PromptAppearance = Appearance1
        Me.grdTopPerformer.DisplayLayout.MaxColScrollRegions = 1
        Me.grdTopPerformer.DisplayLayout.MaxRowScrollRegions = 1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.grdTopPerformer.DisplayLayout.Override.ActiveCellAppearance = Appearance2
        Me.grdTopPerformer.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdTopPerformer.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformer.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance20.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdTopPerformer.DisplayLayout.Override.CellAppearance = Appearance20
        Me.grdTopPerformer.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdTopPerformer.DisplayLayout.Override.CellPadding = 0
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformer.DisplayLayout.Override.GroupByRowAppearance = Appearance21
        Appearance4.TextHAlignAsString = "Left"
        Me.grdTopPerformer.DisplayLayout.Override.HeaderAppearance = Appearance4
        Me.grdTopPerformer.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdTopPerformer.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdTopPerformer.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdTopPerformer.DisplayLayout.Override.TemplateAddRowAppearance = Appearance6
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        ScrollBarLook1.ButtonAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.Gainsboro
        ScrollBarLook1.ThumbAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ScrollBarLook1.TrackAppearance = Appearance19
        Me.grdTopPerformer.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.grdTopPerformer.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdTopPerformer.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdTopPerformer.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdTopPerformer.Location = New System.Drawing.Point(35, 77)
        Me.grdTopPerformer.Name = "grdTopPerformer"
        Me.grdTopPerformer.Size = New System.Drawing.Size(1008, 457)
        Me.grdTopPerformer.TabIndex = 58
        Me.grdTopPerformer.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdTopPerformer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlTitleSub1
        '
        Me.pnlTitleSub1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitleSub1.Controls.Add(Me.lblGridPendingComplaints)
        Me.pnlTitleSub1.Location = New System.Drawing.Point(3, 2)
        Me.pnlTitleSub1.Name = "pnlTitleSub1"
        Me.pnlTitleSub1.Size = New System.Drawing.Size(1074, 51)
        Me.pnlTitleSub1.TabIndex = 759
        '
        'lblGridPendingComplaints
        '
        Me.lblGridPendingComplaints.AutoSize = True
        Me.lblGridPendingComplaints.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblGridPendingComplaints.ForeColor = System.Drawing.Color.Black
        Me.lblGridPendingComplaints.Location = New System.Drawing.Point(29, 18)
        Me.lblGridPendingComplaints.Name = "lblGridPendingComplaints"
        Me.lblGridPendingComplaints.Size = New System.Drawing.Size(75, 17)
        Me.lblGridPendingComplaints.TabIndex = 0
        Me.lblGridPendingComplaints.Text = "Employee"
        '
        'pnlLine1
        '
        Me.pnlLine1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlLine1.Location = New System.Drawing.Point(1, 43)
        Me.pnlLine1.Name = "pnlLine1"
        Me.pnlLine1.Size = New System.Drawing.Size(1093, 1)
        Me.pnlLine1.TabIndex = 747
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.chtRevenue)
        Me.UltraTabPageControl4.Controls.Add(Me.lblRevenueChart)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1204, 687)
        '
        'chtRevenue
        '
        Me.chtRevenue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtRevenue.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.White
        PaintElement4.Stroke = System.Drawing.Color.White
        Me.chtRevenue.Axis.PE = PaintElement4
        Me.chtRevenue.Axis.X.Extent = 20
        Me.chtRevenue.Axis.X.Labels.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Axis.X.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtRevenue.Axis.X.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.X.Labels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.Visible = False
        Me.chtRevenue.Axis.X.LineColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Axis.X.LineThickness = 1
        Me.chtRevenue.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.X.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.X.MajorGridLines.Visible = False
        Me.chtRevenue.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.X.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.X.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.X.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chtRevenue.Axis.X.Visible = True
        Me.chtRevenue.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtRevenue.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtRevenue.Axis.X2.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.X2.Labels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.LineThickness = 1
        Me.chtRevenue.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.X2.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.X2.MajorGridLines.Visible = True
        Me.chtRevenue.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.X2.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.X2.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.X2.TickmarkStyle = CType(2, Infragistics.UltraChart.Shared.Styles.AxisTickStyle)
        Me.chtRevenue.Axis.X2.Visible = False
        Me.chtRevenue.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chtRevenue.Axis.Y.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtRevenue.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtRevenue.Axis.Y.Labels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.Y.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = CType(0, Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors)
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Orientation = CType(0, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.LineColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Axis.Y.LineThickness = 1
        Me.chtRevenue.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.Y.MajorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.Y.MajorGridLines.Visible = False
        Me.chtRevenue.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.Y.MinorGridLines.DrawStyle = CType(4, Infragistics.UltraChart.Shared.Styles.LineDrawStyle)
        Me.chtRevenue.Axis.Y.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.Y.RangeMin = 10.0R
        Me.chtRevenue.Axis.Y.TickmarkInterval = 40.0R

    End Sub

End Class
