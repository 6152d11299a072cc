Partial Class frmDash_Org
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DoughnutChartAppearance27 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim DoughnutChartAppearance28 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook5 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ucPieChartProducts.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X2.Visible = False
        Me.ucPieChartProducts.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartProducts.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y.Visible = False
        Me.ucPieChartProducts.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartProducts.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartProducts.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y2.Visible = False
        Me.ucPieChartProducts.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartProducts.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartProducts.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        DoughnutChartAppearance27.InnerRadius = 90
        DoughnutChartAppearance27.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartProducts.DoughnutChart = DoughnutChartAppearance27
        Me.ucPieChartProducts.Effects.Effects.Add(GradientEffect4)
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
        Me.ucPieChartProducts.Location = New System.Drawing.Point(322, 183)
        Me.ucPieChartProducts.Name = "ucPieChartProducts"
        Me.ucPieChartProducts.Size = New System.Drawing.Size(586, 304)
        Me.ucPieChartProducts.TabIndex = 765
        Me.ucPieChartProducts.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.lblPchartEmployee)
        Me.UltraTabPageControl3.Controls.Add(Me.ucPieChartEmployee)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbEmployee)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1231, 670)
        '
        'lblPchartEmployee
        '
        Me.lblPchartEmployee.AutoSize = True
        Me.lblPchartEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartEmployee.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartEmployee.Location = New System.Drawing.Point(960, 120)
        Me.lblPchartEmployee.Name = "lblPchartEmployee"
        Me.lblPchartEmployee.Size = New System.Drawing.Size(68, 14)
        Me.lblPchartEmployee.TabIndex = 765
        Me.lblPchartEmployee.Text = "Employee"
        Me.lblPchartEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartEmployee
        '
        Me.ucPieChartEmployee.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartEmployee.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartEmployee.Axis.PE = PaintElement4
        Me.ucPieChartEmployee.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartEmployee.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.X.LineThickness = 1
        Me.ucPieChartEmployee.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartEmployee.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.X.Visible = False
        Me.ucPieChartEmployee.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployee.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.X2.LineThickness = 1
        Me.ucPieChartEmployee.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartEmployee.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.X2.Visible = False
        Me.ucPieChartEmployee.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartEmployee.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Y.LineThickness = 1
        Me.ucPieChartEmployee.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartEmployee.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.Y.Visible = False
        Me.ucPieChartEmployee.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployee.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Y2.LineThickness = 1
        Me.ucPieChartEmployee.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartEmployee.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.Y2.Visible = False
        Me.ucPieChartEmployee.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartEmployee.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Z.LineThickness = 1
        Me.ucPieChartEmployee.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.Z.Visible = False
        Me.ucPieChartEmployee.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployee.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartEmployee.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployee.Axis.Z2.LineThickness = 1
        Me.ucPieChartEmployee.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartEmployee.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployee.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployee.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartEmployee.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployee.Axis.Z2.Visible = False
        Me.ucPieChartEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartEmployee.Border.Color = System.Drawing.Color.White
        Me.ucPieChartEmployee.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployee.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartEmployee.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartEmployee.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance28.InnerRadius = 90
        DoughnutChartAppearance28.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartEmployee.DoughnutChart = DoughnutChartAppearance28
        Me.ucPieChartEmployee.Effects.Effects.Add(GradientEffect5)
        Me.ucPieChartEmployee.EmptyChartText = "Data Not Available. "
        Me.ucPieChartEmployee.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartEmployee.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartEmployee.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartEmployee.Legend.Margins.Bottom = 0
        Me.ucPieChartEmployee.Legend.Margins.Left = 80
        Me.ucPieChartEmployee.Legend.Margins.Right = 0
        Me.ucPieChartEmployee.Legend.Margins.Top = 80
        Me.ucPieChartEmployee.Legend.SpanPercentage = 50
        Me.ucPieChartEmployee.Legend.Visible = True
        Me.ucPieChartEmployee.Location = New System.Drawing.Point(645, 200)
        Me.ucPieChartEmployee.Name = "ucPieChartEmployee"
        Me.ucPieChartEmployee.Size = New System.Drawing.Size(586, 304)
        Me.ucPieChartEmployee.TabIndex = 764
        Me.ucPieChartEmployee.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartEmployee.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartEmployee.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployee.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbEmployee
        '
        Me.ugbEmployee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance60.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance60.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbEmployee.Appearance = Appearance60
        Me.ugbEmployee.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance61.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance61.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance61.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbEmployee.ContentAreaAppearance = Appearance61
        Me.ugbEmployee.Controls.Add(Me.pnlLine1)
        Me.ugbEmployee.Controls.Add(Me.pnlTitleSub1)
        Me.ugbEmployee.Controls.Add(Me.grdEmployee)
        Me.ugbEmployee.Location = New System.Drawing.Point(90, 50)
        Me.ugbEmployee.Name = "ugbEmployee"
        Me.ugbEmployee.Size = New System.Drawing.Size(466, 550)
        Me.ugbEmployee.TabIndex = 763
        Me.ugbEmployee.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'pnlLine1
        '
        Me.pnlLine1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlLine1.Location = New System.Drawing.Point(1, 55)
        Me.pnlLine1.Name = "pnlLine1"
        Me.pnlLine1.Size = New System.Drawing.Size(463, 1)
        Me.pnlLine1.TabIndex = 747
        '
        'pnlTitleSub1
        '
        Me.pnlTitleSub1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitleSub1.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.pnlTitleSub1.Controls.Add(Me.lblEmployee)
        Me.pnlTitleSub1.Location = New System.Drawing.Point(2, 2)
        Me.pnlTitleSub1.Name = "pnlTitleSub1"
        Me.pnlTitleSub1.Size = New System.Drawing.Size(462, 51)
        Me.pnlTitleSub1.TabIndex = 759
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblEmployee.ForeColor = System.Drawing.Color.Black
        Me.lblEmployee.Location = New System.Drawing.Point(27, 18)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(75, 17)
        Me.lblEmployee.TabIndex = 0
        Me.lblEmployee.Text = "Employee"
        '
        'grdEmployee
        '
        Me.grdEmployee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdEmployee.DisplayLayout.Appearance = Appearance17
        Me.grdEmployee.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.grdEmployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdEmployee.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdEmployee.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Never
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdEmployee.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.grdEmployee.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdEmployee.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.grdEmployee.DisplayLayout.MaxColScrollRegions = 1
        Me.grdEmployee.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.White
        Me.grdEmployee.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Me.grdEmployee.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdEmployee.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdEmployee.DisplayLayout.Override.CellAppearance = Appearance11
        Me.grdEmployee.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdEmployee.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance13.TextHAlignAsString = "Left"
        Me.grdEmployee.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.grdEmployee.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdEmployee.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdEmployee.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdEmployee.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        ScrollBarLook5.ButtonAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.Gainsboro
        ScrollBarLook5.ThumbAppearance = Appearance16
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ScrollBarLook5.TrackAppearance = Appearance4
        Me.grdEmployee.DisplayLayout.ScrollBarLook = ScrollBarLook5
        Me.grdEmployee.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdEmployee.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdEmployee.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdEmployee.Location = New System.Drawing.Point(36, 74)
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.Size = New System.Drawing.Size(401, 468)
        Me.grdEmployee.TabIndex = 57
        Me.grdEmployee.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdEmployee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.ugbTeams)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPchartTeams)
        Me.UltraTabPageControl1.Controls.Add(Me.ucPieChartTeams)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1231, 670)
        '
        'ugbTeams
        '
        Me.ugbTeams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance66.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance66.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbTeams.Appearance = Appearance66
        Me.ugbTeams.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance67.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance67.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance67.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbTeams.ContentAreaAppearance = Appearance67
        Me.ugbTeams.Controls.Add(Me.grdTeams)
        Me.ugbTeams.Controls.Add(Me.Panel2)
        Me.ugbTeams.Controls.Add(Me.Panel3)
        Me.ugbTeams.Location = New System.Drawing.Point(90, 50)
        Me.ugbTeams.Name = "ugbTeams"
        Me.ugbTeams.Size = New System.Drawing.Size(466, 550)
        Me.ugbTeams.TabIndex = 765
        Me.ugbTeams.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grdTeams
        '
        Me.grdTeams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdTeams.DisplayLayout.Appearance = Appearance2
    End Sub

End Class
