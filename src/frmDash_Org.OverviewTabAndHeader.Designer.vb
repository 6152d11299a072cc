Partial Class frmDash_Org
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement16 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement17 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement18 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        'UltraGroupBox2
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.UltraGroupBox2.Appearance = Appearance13
        Me.UltraGroupBox2.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance14.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance14
        Me.UltraGroupBox2.Controls.Add(Me.lblCancelLeads)
        Me.UltraGroupBox2.Controls.Add(Me.lblCancel)
        Me.UltraGroupBox2.Controls.Add(Me.lblCancelAmount)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(756, 41)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(190, 151)
        Me.UltraGroupBox2.TabIndex = 782
        Me.UltraGroupBox2.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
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
        Me.ttDash_Org.SetToolTip(Me.lblCancelLeads, "Cancel Leads in this month")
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
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub4.Appearance = Appearance3
        Me.ugbSub4.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub4.ContentAreaAppearance = Appearance4
        Me.ugbSub4.Controls.Add(Me.lblLostAmount)
        Me.ugbSub4.Controls.Add(Me.lblLostLeads)
        Me.ugbSub4.Controls.Add(Me.lblLost)
        Me.ugbSub4.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub4.Name = "ugbSub4"
        Me.ugbSub4.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub4.TabIndex = 766
        Me.ugbSub4.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'lblLostAmount
        '
        Me.lblLostAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblLostAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblLostAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLostAmount.Location = New System.Drawing.Point(27, 103)
        Me.lblLostAmount.Name = "lblLostAmount"
        Me.lblLostAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblLostAmount.TabIndex = 33
        Me.lblLostAmount.Text = "Amount"
        Me.lblLostAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLostLeads
        '
        Me.lblLostLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblLostLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblLostLeads.ForeColor = System.Drawing.Color.Red
        Me.lblLostLeads.Location = New System.Drawing.Point(20, 53)
        Me.lblLostLeads.Name = "lblLostLeads"
        Me.lblLostLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblLostLeads.TabIndex = 32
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
        Me.lblLost.Location = New System.Drawing.Point(76, 18)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(36, 16)
        Me.lblLost.TabIndex = 31
        Me.lblLost.Text = "Lost"
        Me.lblLost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub3
        '
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.BackColor2 = System.Drawing.Color.White
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance55.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub3.Appearance = Appearance55
        Me.ugbSub3.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.BackColor2 = System.Drawing.Color.White
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance56.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub3.ContentAreaAppearance = Appearance56
        Me.ugbSub3.Controls.Add(Me.lblWonLeads)
        Me.ugbSub3.Controls.Add(Me.lblWon)
        Me.ugbSub3.Controls.Add(Me.lblWonAmount)
        Me.ugbSub3.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub3.Name = "ugbSub3"
        Me.ugbSub3.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub3.TabIndex = 765
        Me.ugbSub3.ViewStyle = CType(4, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'lblWonLeads
        '
        Me.lblWonLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblWonLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblWonLeads.ForeColor = System.Drawing.Color.Black
        Me.lblWonLeads.Location = New System.Drawing.Point(18, 53)
        Me.lblWonLeads.Name = "lblWonLeads"
        Me.lblWonLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblWonLeads.TabIndex = 29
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
        Me.lblWon.Location = New System.Drawing.Point(74, 18)
        Me.lblWon.Name = "lblWon"
        Me.lblWon.Size = New System.Drawing.Size(36, 16)
        Me.lblWon.TabIndex = 28
        Me.lblWon.Text = "Won"
        Me.lblWon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWonAmount
        '
        Me.lblWonAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblWonAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblWonAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWonAmount.Location = New System.Drawing.Point(23, 103)
        Me.lblWonAmount.Name = "lblWonAmount"
        Me.lblWonAmount.Size = New System.Drawing.Size(139, 33)
        Me.lblWonAmount.TabIndex = 30
        Me.lblWonAmount.Text = "Amount"
        Me.lblWonAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.chtOverview)
        Me.UltraTabPageControl4.Controls.Add(Me.lblOverviewChart)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1231, 670)
        '
        'chtOverview
        '
        Me.chtOverview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtOverview.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement16.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement16.Fill = System.Drawing.Color.White
        PaintElement16.Stroke = System.Drawing.Color.White
        Me.chtOverview.Axis.PE = PaintElement16
        Me.chtOverview.Axis.X.Extent = 20
        Me.chtOverview.Axis.X.Labels.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Axis.X.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtOverview.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.Visible = False
        Me.chtOverview.Axis.X.LineColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Axis.X.LineThickness = 1
        Me.chtOverview.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.X.MajorGridLines.Visible = False
        Me.chtOverview.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.X.MinorGridLines.Visible = False
        Me.chtOverview.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.X.Visible = True
        Me.chtOverview.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtOverview.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtOverview.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.LineThickness = 1
        Me.chtOverview.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.X2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.X2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.X2.Visible = False
        Me.chtOverview.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chtOverview.Axis.Y.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtOverview.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtOverview.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.LineColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Axis.Y.LineThickness = 1
        Me.chtOverview.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y.MajorGridLines.Visible = False
        Me.chtOverview.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y.RangeMin = 10.0R
        Me.chtOverview.Axis.Y.TickmarkInterval = 20.0R
        Me.chtOverview.Axis.Y.TickmarkIntervalType = CType(1, Infragistics.UltraChart.Shared.Styles.AxisIntervalType)
        Me.chtOverview.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y.Visible = True
        Me.chtOverview.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtOverview.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.LineThickness = 1
        Me.chtOverview.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y2.TickmarkInterval = 20.0R
        Me.chtOverview.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y2.Visible = False
        Me.chtOverview.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Z.Labels.ItemFormatString = ""
        Me.chtOverview.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.LineThickness = 1
        Me.chtOverview.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Z.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Z.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Z.Visible = False
        Me.chtOverview.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Z2.Labels.ItemFormatString = ""
        Me.chtOverview.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z2.Labels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Orientation = CType(2, Infragistics.UltraChart.Shared.Styles.TextOrientation)
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.LineThickness = 1
        Me.chtOverview.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Z2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Z2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Z2.Visible = False
        Me.chtOverview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chtOverview.Border.Color = System.Drawing.Color.Empty
        Me.chtOverview.Border.Thickness = 0
        Me.chtOverview.ColorModel.AlphaLevel = CType(150, Byte)
        Me.chtOverview.ColorModel.ColorBegin = System.Drawing.Color.White
        Me.chtOverview.ColorModel.ColorEnd = System.Drawing.Color.White
        Me.chtOverview.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.chtOverview.ColorModel.Skin.ApplyRowWise = False
        PaintElement17.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement17.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement18.StrokeWidth = 0
        PaintElement18.Texture = CType(3, Infragistics.UltraChart.Shared.Styles.TexturePresets)
        Me.chtOverview.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement17, PaintElement18})
        Me.chtOverview.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtOverview.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtOverview.Legend.BorderThickness = 0
        Me.chtOverview.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Legend.Location = CType(0, Infragistics.UltraChart.Shared.Styles.LegendLocation)
        Me.chtOverview.Legend.Margins.Left = 600
        Me.chtOverview.Legend.Margins.Top = 10
        Me.chtOverview.Legend.SpanPercentage = 10
        Me.chtOverview.Legend.Visible = True
        Me.chtOverview.Location = New System.Drawing.Point(60, 60)
        Me.chtOverview.Name = "chtOverview"
        Me.chtOverview.Size = New System.Drawing.Size(1099, 530)
        Me.chtOverview.TabIndex = 771
        Me.chtOverview.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseMove
        Me.chtOverview.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtOverview.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lblOverviewChart
        '
        Me.lblOverviewChart.AutoSize = True
        Me.lblOverviewChart.BackColor = System.Drawing.Color.White
        Me.lblOverviewChart.ContextMenuStrip = Me.cmsOverview
        Me.lblOverviewChart.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverviewChart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOverviewChart.Location = New System.Drawing.Point(1044, 36)
        Me.lblOverviewChart.Name = "lblOverviewChart"
        Me.lblOverviewChart.Size = New System.Drawing.Size(114, 23)
        Me.lblOverviewChart.TabIndex = 767
        Me.lblOverviewChart.Text = "Monthly ..."
        Me.lblOverviewChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsOverview
        '
        Me.cmsOverview.BackColor = System.Drawing.Color.White
        Me.cmsOverview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMontlhy, Me.tsmiDaily})
        Me.cmsOverview.Name = "cmsProduct"
        Me.cmsOverview.Size = New System.Drawing.Size(118, 48)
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
        'picMyDash
        '
        Me.picMyDash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMyDash.Image = My.Resources.Resources.D2018_Org
        Me.picMyDash.Location = New System.Drawing.Point(27, 28)
        Me.picMyDash.Name = "picMyDash"
        Me.picMyDash.Size = New System.Drawing.Size(40, 40)
        Me.picMyDash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyDash.TabIndex = 61
        Me.picMyDash.TabStop = False
        Me.ttDash_Org.SetToolTip(Me.picMyDash, "Organization")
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
        Me.btnDashExit.Location = New System.Drawing.Point(1299, 33)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 54
        Me.btnDashExit.Text = "r"
        Me.ttDash_Org.SetToolTip(Me.btnDashExit, "Close (Esc)")
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImage = My.Resources.Resources.D2018_refresh
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Location = New System.Drawing.Point(1203, 33)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(30, 30)
        Me.picRefresh.TabIndex = 60
        Me.picRefresh.TabStop = False
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.Gray
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(961, 30)
        Me.lblCurrMonth.Name = "lblCurrMonth"
        Me.lblCurrMonth.Size = New System.Drawing.Size(218, 36)
        Me.lblCurrMonth.TabIndex = 44
        Me.lblCurrMonth.Text = "Dec 2017"
        Me.lblCurrMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lbltitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbltitle.Location = New System.Drawing.Point(87, 29)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(397, 38)
        Me.lbltitle.TabIndex = 38
        Me.lbltitle.Text = "Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'utcTeamDashboard
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BorderColor = System.Drawing.Color.Transparent
        Appearance37.FontData.BoldAsString = "True"
        Appearance37.FontData.Name = "Montserrat"
        Appearance37.FontData.SizeInPoints = 11.0!
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.utcTeamDashboard.ActiveTabAppearance = Appearance37
        Me.utcTeamDashboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance40.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance40.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance40.FontData.Name = "Verdana"
        Appearance40.FontData.SizeInPoints = 11.0!
        Appearance40.ForeColor = System.Drawing.Color.White
        Me.utcTeamDashboard.Appearance = Appearance40
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance41.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance41.BorderColor = System.Drawing.Color.Silver
        Me.utcTeamDashboard.ClientAreaAppearance = Appearance41
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl2)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl3)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl4)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl5)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl6)
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance42.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance42.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.utcTeamDashboard.HotTrackAppearance = Appearance42
        Me.utcTeamDashboard.Location = New System.Drawing.Point(0, 90)
        Me.utcTeamDashboard.Name = "utcTeamDashboard"
        Me.utcTeamDashboard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeamDashboard.Size = New System.Drawing.Size(1352, 672)
        Appearance59.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance59.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance59.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.utcTeamDashboard.TabHeaderAreaAppearance = Appearance59
        Me.utcTeamDashboard.TabIndex = 61
        Me.utcTeamDashboard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.utcTeamDashboard.TabPadding = New System.Drawing.Size(10, 10)

    End Sub

End Class
