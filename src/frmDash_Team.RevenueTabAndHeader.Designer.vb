Partial Class frmDash_Team
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.chtRevenue.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Days
        Me.chtRevenue.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Y.Visible = True
        Me.chtRevenue.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtRevenue.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtRevenue.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y2.LineThickness = 1
        Me.chtRevenue.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Y2.MajorGridLines.Visible = True
        Me.chtRevenue.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Y2.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.Y2.TickmarkInterval = 40.0R
        Me.chtRevenue.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Y2.Visible = False
        Me.chtRevenue.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.Z.Labels.ItemFormatString = ""
        Me.chtRevenue.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z.LineThickness = 1
        Me.chtRevenue.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Z.MajorGridLines.Visible = True
        Me.chtRevenue.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Z.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Z.Visible = False
        Me.chtRevenue.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.Z2.Labels.ItemFormatString = ""
        Me.chtRevenue.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.HorizontalLeftFacing
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z2.LineThickness = 1
        Me.chtRevenue.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Z2.MajorGridLines.Visible = True
        Me.chtRevenue.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Z2.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Z2.Visible = False
        Me.chtRevenue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chtRevenue.Border.Color = System.Drawing.Color.Empty
        Me.chtRevenue.Border.Thickness = 0
        Me.chtRevenue.ColorModel.AlphaLevel = CType(150, Byte)
        Me.chtRevenue.ColorModel.ColorBegin = System.Drawing.Color.White
        Me.chtRevenue.ColorModel.ColorEnd = System.Drawing.Color.White
        Me.chtRevenue.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.chtRevenue.ColorModel.Skin.ApplyRowWise = False
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement3.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement4.StrokeWidth = 0
        PaintElement4.Texture = Infragistics.UltraChart.Shared.Styles.TexturePresets.SoftVertical2
        Me.chtRevenue.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement3, PaintElement4})
        Me.chtRevenue.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtRevenue.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtRevenue.Legend.BorderThickness = 0
        Me.chtRevenue.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        Me.chtRevenue.Legend.Margins.Left = 600
        Me.chtRevenue.Legend.Margins.Top = 10
        Me.chtRevenue.Legend.SpanPercentage = 10
        Me.chtRevenue.Legend.Visible = True
        Me.chtRevenue.Location = New System.Drawing.Point(48, 130)
        Me.chtRevenue.Name = "chtRevenue"
        Me.chtRevenue.Size = New System.Drawing.Size(1084, 518)
        Me.chtRevenue.TabIndex = 770
        Me.chtRevenue.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseMove
        Me.chtRevenue.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lblRevenueChart
        '
        Me.lblRevenueChart.AutoSize = True
        Me.lblRevenueChart.BackColor = System.Drawing.Color.White
        Me.lblRevenueChart.ContextMenuStrip = Me.cmsRevenue
        Me.lblRevenueChart.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevenueChart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblRevenueChart.Location = New System.Drawing.Point(1018, 34)
        Me.lblRevenueChart.Name = "lblRevenueChart"
        Me.lblRevenueChart.Size = New System.Drawing.Size(114, 23)
        Me.lblRevenueChart.TabIndex = 768
        Me.lblRevenueChart.Text = "Monthly ..."
        Me.lblRevenueChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsRevenue
        '
        Me.cmsRevenue.BackColor = System.Drawing.Color.White
        Me.cmsRevenue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMontlhy, Me.tsmiDaily})
        Me.cmsRevenue.Name = "cmsProduct"
        Me.cmsRevenue.Size = New System.Drawing.Size(118, 48)
        '
        'tsmiMontlhy
        '
        Me.tsmiMontlhy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiMontlhy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiMontlhy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiMontlhy.Name = "tsmiMontlhy"
        Me.tsmiMontlhy.Size = New System.Drawing.Size(117, 22)
        Me.tsmiMontlhy.Text = "Monthly"
        Me.tsmiMontlhy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiDaily
        '
        Me.tsmiDaily.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiDaily.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiDaily.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiDaily.Name = "tsmiDaily"
        Me.tsmiDaily.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDaily.Text = "Daily"
        Me.tsmiDaily.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDashExit
        '
        Me.btnDashExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDashExit.BackColor = System.Drawing.Color.Transparent
        Me.btnDashExit.FlatAppearance.BorderSize = 0
        Me.btnDashExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Firebrick
        Me.btnDashExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDashExit.Font = New System.Drawing.Font("Webdings", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnDashExit.ForeColor = System.Drawing.Color.White
        Me.btnDashExit.Location = New System.Drawing.Point(1310, 27)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 57
        Me.btnDashExit.Text = "r"
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.Silver
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(1025, 24)
        Me.lblCurrMonth.Name = "lblCurrMonth"
        Me.lblCurrMonth.Size = New System.Drawing.Size(218, 36)
        Me.lblCurrMonth.TabIndex = 56
        Me.lblCurrMonth.Text = "Dec 2017"
        Me.lblCurrMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Silver
        Me.lbltitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbltitle.Location = New System.Drawing.Point(70, 23)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(397, 38)
        Me.lbltitle.TabIndex = 55
        Me.lbltitle.Text = "Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbTeam
        '
        Me.pbTeam.Image = Global.QuotationTracker.My.Resources.Resources.dTeam2022
        Me.pbTeam.Location = New System.Drawing.Point(27, 23)
        Me.pbTeam.Name = "pbTeam"
        Me.pbTeam.Size = New System.Drawing.Size(40, 40)
        Me.pbTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTeam.TabIndex = 58
        Me.pbTeam.TabStop = False
        '
        'utcTeamDashboard
        '
        Appearance.BackColor = System.Drawing.Color.White
        Appearance.BorderColor = System.Drawing.Color.Transparent
        Appearance.FontData.BoldAsString = "True"
        Appearance.FontData.Name = "Montserrat"
        Appearance.FontData.SizeInPoints = 11.0!
        Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.utcTeamDashboard.ActiveTabAppearance = Appearance
        Me.utcTeamDashboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.FontData.Name = "Verdana"
        Appearance2.FontData.SizeInPoints = 11.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcTeamDashboard.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.utcTeamDashboard.ClientAreaAppearance = Appearance3
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl2)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl3)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl4)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl5)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl6)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.utcTeamDashboard.HotTrackAppearance = Appearance4
        Me.utcTeamDashboard.Location = New System.Drawing.Point(0, 90)
        Me.utcTeamDashboard.Name = "utcTeamDashboard"
        Me.utcTeamDashboard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeamDashboard.Size = New System.Drawing.Size(1352, 689)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance5.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.utcTeamDashboard.TabHeaderAreaAppearance = Appearance5
        Me.utcTeamDashboard.TabIndex = 59
        Me.utcTeamDashboard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.utcTeamDashboard.TabPadding = New System.Drawing.Size(10, 10)
        UltraTab2.Key = "tbConversions"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Leads"
        UltraTab4.Key = "tbQuotation"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Quotations"
        UltraTab3.Key = "tbProducts"
        UltraTab3.TabPage = Me.UltraTabPageControl6
        UltraTab3.Text = "Products"
        UltraTab1.Key = "tbClosure"
        UltraTab1.TabPage = Me.UltraTabPageControl5
        UltraTab1.Text = "Closure"
        UltraTab5.Key = "tbTopPerformer"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Top Performer"
        UltraTab6.Key = "tbRevenue"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Revenue"
        Me.utcTeamDashboard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab4, UltraTab3, UltraTab1, UltraTab5, UltraTab6})
        Me.utcTeamDashboard.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.utcTeamDashboard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1204, 687)
        '
        'lblTitleTeam
        '
        Me.lblTitleTeam.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTitleTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTitleTeam.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleTeam.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitleTeam.Location = New System.Drawing.Point(0, 36)
        Me.lblTitleTeam.Name = "lblTitleTeam"
        Me.lblTitleTeam.Size = New System.Drawing.Size(1351, 19)
        Me.lblTitleTeam.TabIndex = 76
        Me.lblTitleTeam.Text = "Team"
        Me.lblTitleTeam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.picRefresh.BackgroundImage = Global.QuotationTracker.My.Resources.Resources.D2018_refresh
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Location = New System.Drawing.Point(1249, 30)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(30, 30)
        Me.picRefresh.TabIndex = 77
        Me.picRefresh.TabStop = False
        '
        'cmsEnquiry
        '
        Me.cmsEnquiry.BackColor = System.Drawing.Color.White
        Me.cmsEnquiry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProducts, Me.tsmiRegion, Me.tsmiLeadType, Me.tsmiSource, Me.tsmiPriority, Me.tsmiStage, Me.tsmiLeadZoom})
        Me.cmsEnquiry.Name = "cmsProduct"
        Me.cmsEnquiry.Size = New System.Drawing.Size(133, 158)
        '
        'tsmiProducts
        '
        Me.tsmiProducts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiProducts.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiProducts.Name = "tsmiProducts"
        Me.tsmiProducts.Size = New System.Drawing.Size(132, 22)
        Me.tsmiProducts.Text = "Products"
        Me.tsmiProducts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiRegion
        '
        Me.tsmiRegion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiRegion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiRegion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiRegion.Name = "tsmiRegion"
        Me.tsmiRegion.Size = New System.Drawing.Size(132, 22)
        Me.tsmiRegion.Text = "Region"
        Me.tsmiRegion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiLeadType
        '
        Me.tsmiLeadType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiLeadType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiLeadType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiLeadType.Name = "tsmiLeadType"
        Me.tsmiLeadType.Size = New System.Drawing.Size(132, 22)
        Me.tsmiLeadType.Text = "Lead Type"
        Me.tsmiLeadType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiSource
        '
        Me.tsmiSource.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiSource.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiSource.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiSource.Name = "tsmiSource"
        Me.tsmiSource.Size = New System.Drawing.Size(132, 22)
        Me.tsmiSource.Text = "Source"
        Me.tsmiSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiPriority
        '
        Me.tsmiPriority.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiPriority.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiPriority.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiPriority.Name = "tsmiPriority"
        Me.tsmiPriority.Size = New System.Drawing.Size(132, 22)
        Me.tsmiPriority.Text = "Priority"
        Me.tsmiPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiStage
        '
        Me.tsmiStage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiStage.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiStage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiStage.Name = "tsmiStage"
        Me.tsmiStage.Size = New System.Drawing.Size(132, 22)
        Me.tsmiStage.Text = "Stage"
        Me.tsmiStage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiLeadZoom
        '
        Me.tsmiLeadZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiLeadZoom.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiLeadZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiLeadZoom.Name = "tsmiLeadZoom"
        Me.tsmiLeadZoom.Size = New System.Drawing.Size(132, 22)
        Me.tsmiLeadZoom.Text = "Zoom"
        '
        'frmDash_Team
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1352, 783)
        Me.Controls.Add(Me.picRefresh)
        Me.Controls.Add(Me.utcTeamDashboard)
        Me.Controls.Add(Me.pbTeam)
        Me.Controls.Add(Me.btnDashExit)
        Me.Controls.Add(Me.lblCurrMonth)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.lblTitleTeam)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.KeyPreview = True
        Me.Name = "frmDash_Team"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Team Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub1.ResumeLayout(False)
        Me.ugbSub1.PerformLayout()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub2.ResumeLayout(False)
        Me.ugbSub2.PerformLayout()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub5.ResumeLayout(False)
        Me.ugbSub5.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.ucPieChartQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTeamQuotation.ResumeLayout(False)
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub6.ResumeLayout(False)
        Me.ugbSub6.PerformLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub7.ResumeLayout(False)
        Me.ugbSub7.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsClosure.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub4.ResumeLayout(False)
        Me.ugbSub4.PerformLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub3.ResumeLayout(False)
        Me.ugbSub3.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.ugbTopPerformer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbTopPerformer.ResumeLayout(False)
        CType(Me.grdTopPerformer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitleSub1.ResumeLayout(False)
        Me.pnlTitleSub1.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRevenue.ResumeLayout(False)
        CType(Me.pbTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeamDashboard.ResumeLayout(False)
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEnquiry.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
