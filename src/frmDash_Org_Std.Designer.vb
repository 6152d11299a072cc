<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDash_Org_Std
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        GradientEffect1 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Me.pnlOrgTitle = New System.Windows.Forms.Panel
        Me.picRefresh = New System.Windows.Forms.PictureBox
        Me.pbOrgDashboard = New System.Windows.Forms.PictureBox
        Me.btnDashExit = New System.Windows.Forms.Button
        Me.lblCurrMonth = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.Label
        Me.ugbMain2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblQuotAmount = New System.Windows.Forms.Label
        Me.lblQuotCount = New System.Windows.Forms.Label
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.lblPchartFupType = New System.Windows.Forms.Label
        Me.ucPieChartFollowUp = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblFollowUps = New System.Windows.Forms.Label
        Me.ugbMain4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chtRevenue = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblRevenue = New System.Windows.Forms.Label
        Me.pnlOrgTitle.SuspendLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOrgDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMain2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ucPieChartFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbMain4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMain4.SuspendLayout()
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOrgTitle
        '
        Me.pnlOrgTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOrgTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlOrgTitle.Controls.Add(Me.picRefresh)
        Me.pnlOrgTitle.Controls.Add(Me.pbOrgDashboard)
        Me.pnlOrgTitle.Controls.Add(Me.btnDashExit)
        Me.pnlOrgTitle.Controls.Add(Me.lblCurrMonth)
        Me.pnlOrgTitle.Controls.Add(Me.lbltitle)
        Me.pnlOrgTitle.Location = New System.Drawing.Point(0, 1)
        Me.pnlOrgTitle.Name = "pnlOrgTitle"
        Me.pnlOrgTitle.Size = New System.Drawing.Size(1274, 82)
        Me.pnlOrgTitle.TabIndex = 773
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImage = My.Resources.Resources.Refesh2018
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Location = New System.Drawing.Point(1120, 33)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(20, 20)
        Me.picRefresh.TabIndex = 767
        Me.picRefresh.TabStop = False
        '
        'pbOrgDashboard
        '
        Me.pbOrgDashboard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbOrgDashboard.Image = My.Resources.Resources.OrgMenu2018a
        Me.pbOrgDashboard.Location = New System.Drawing.Point(29, 23)
        Me.pbOrgDashboard.Name = "pbOrgDashboard"
        Me.pbOrgDashboard.Size = New System.Drawing.Size(40, 40)
        Me.pbOrgDashboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbOrgDashboard.TabIndex = 765
        Me.pbOrgDashboard.TabStop = False
        '
        'btnDashExit
        '
        Me.btnDashExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDashExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnDashExit.FlatAppearance.BorderSize = 0
        Me.btnDashExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDashExit.Font = New System.Drawing.Font("Webdings", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnDashExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.btnDashExit.Location = New System.Drawing.Point(1195, 28)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 80
        Me.btnDashExit.Text = "r"
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.AutoSize = True
        Me.lblCurrMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lblCurrMonth.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(998, 30)
        Me.lblCurrMonth.Name = "lblCurrMonth"
        Me.lblCurrMonth.Size = New System.Drawing.Size(111, 27)
        Me.lblCurrMonth.TabIndex = 79
        Me.lblCurrMonth.Text = "Mar 2021"
        Me.lblCurrMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltitle
        '
        Me.lbltitle.AutoSize = True
        Me.lbltitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbltitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbltitle.Location = New System.Drawing.Point(85, 27)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(342, 32)
        Me.lbltitle.TabIndex = 81
        Me.lbltitle.Text = "Organization Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbMain2
        '
        Me.ugbMain2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbMain2.Appearance = Appearance1
        Me.ugbMain2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbMain2.ContentAreaAppearance = Appearance2
        Me.ugbMain2.Controls.Add(Me.UltraGroupBox1)
        Me.ugbMain2.Controls.Add(Me.lblPchartFupType)
        Me.ugbMain2.Controls.Add(Me.ucPieChartFollowUp)
        Me.ugbMain2.Controls.Add(Me.lblFollowUps)
        Me.ugbMain2.Location = New System.Drawing.Point(60, 122)
        Me.ugbMain2.Name = "ugbMain2"
        Me.ugbMain2.Size = New System.Drawing.Size(1145, 450)
        Me.ugbMain2.TabIndex = 775
        Me.ugbMain2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraGroupBox1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.UltraGroupBox1.Appearance = Appearance3
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance4
        Me.UltraGroupBox1.Controls.Add(Me.lblQuotAmount)
        Me.UltraGroupBox1.Controls.Add(Me.lblQuotCount)
        Me.UltraGroupBox1.Controls.Add(Me.lblQuotation)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(104, 154)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(190, 184)
        Me.UltraGroupBox1.TabIndex = 769
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblQuotAmount
        '
        Me.lblQuotAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblQuotAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotAmount.Location = New System.Drawing.Point(26, 121)
        Me.lblQuotAmount.Name = "lblQuotAmount"
        Me.lblQuotAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblQuotAmount.TabIndex = 40
        Me.lblQuotAmount.Text = "Amount"
        Me.lblQuotAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotCount
        '
        Me.lblQuotCount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotCount.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblQuotCount.ForeColor = System.Drawing.Color.Black
        Me.lblQuotCount.Location = New System.Drawing.Point(19, 73)
        Me.lblQuotCount.Name = "lblQuotCount"
        Me.lblQuotCount.Size = New System.Drawing.Size(149, 40)
        Me.lblQuotCount.TabIndex = 39
        Me.lblQuotCount.Text = "9999"
        Me.lblQuotCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotation
        '
        Me.lblQuotation.AutoSize = True
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblQuotation.ForeColor = System.Drawing.Color.Black
        Me.lblQuotation.Location = New System.Drawing.Point(57, 36)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 38
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPchartFupType
        '
        Me.lblPchartFupType.AutoSize = True
        Me.lblPchartFupType.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartFupType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartFupType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartFupType.Location = New System.Drawing.Point(746, 76)
        Me.lblPchartFupType.Name = "lblPchartFupType"
        Me.lblPchartFupType.Size = New System.Drawing.Size(62, 14)
        Me.lblPchartFupType.TabIndex = 767
        Me.lblPchartFupType.Text = "Products"
        Me.lblPchartFupType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartFollowUp
        '
        Me.ucPieChartFollowUp.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartFollowUp.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartFollowUp.Axis.PE = PaintElement1
        Me.ucPieChartFollowUp.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartFollowUp.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.X.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartFollowUp.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.X.Visible = True
        Me.ucPieChartFollowUp.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartFollowUp.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.X2.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartFollowUp.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.X2.Visible = False
        Me.ucPieChartFollowUp.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartFollowUp.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Y.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartFollowUp.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.Y.Visible = True
        Me.ucPieChartFollowUp.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartFollowUp.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Y2.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartFollowUp.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.Y2.Visible = False
        Me.ucPieChartFollowUp.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartFollowUp.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Z.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.Z.Visible = False
        Me.ucPieChartFollowUp.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartFollowUp.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartFollowUp.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartFollowUp.Axis.Z2.LineThickness = 1
        Me.ucPieChartFollowUp.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartFollowUp.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartFollowUp.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartFollowUp.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartFollowUp.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartFollowUp.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartFollowUp.Axis.Z2.Visible = False
        Me.ucPieChartFollowUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartFollowUp.Border.Color = System.Drawing.Color.White
        Me.ucPieChartFollowUp.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartFollowUp.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartFollowUp.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartFollowUp.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomRandom
        Me.ucPieChartFollowUp.Effects.Effects.Add(GradientEffect1)
        Me.ucPieChartFollowUp.EmptyChartText = "Data Not Available. "
        Me.ucPieChartFollowUp.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartFollowUp.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartFollowUp.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartFollowUp.Legend.Margins.Bottom = 0
        Me.ucPieChartFollowUp.Legend.Margins.Left = 50
        Me.ucPieChartFollowUp.Legend.Margins.Right = 0
        Me.ucPieChartFollowUp.Legend.Margins.Top = 90
        Me.ucPieChartFollowUp.Legend.SpanPercentage = 50
        Me.ucPieChartFollowUp.Legend.Visible = True
        Me.ucPieChartFollowUp.Location = New System.Drawing.Point(496, 71)
        Me.ucPieChartFollowUp.Name = "ucPieChartFollowUp"
        Me.ucPieChartFollowUp.Size = New System.Drawing.Size(506, 350)
        Me.ucPieChartFollowUp.TabIndex = 768
        Me.ucPieChartFollowUp.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartFollowUp.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartFollowUp.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartFollowUp.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblFollowUps
        '
        Me.lblFollowUps.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFollowUps.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFollowUps.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblFollowUps.ForeColor = System.Drawing.Color.White
        Me.lblFollowUps.Location = New System.Drawing.Point(-2, 2)
        Me.lblFollowUps.Name = "lblFollowUps"
        Me.lblFollowUps.Size = New System.Drawing.Size(1147, 42)
        Me.lblFollowUps.TabIndex = 91
        Me.lblFollowUps.Text = "Quotations"
        Me.lblFollowUps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbMain4
        '
        Me.ugbMain4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbMain4.Appearance = Appearance5
        Me.ugbMain4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbMain4.ContentAreaAppearance = Appearance6
        Me.ugbMain4.Controls.Add(Me.chtRevenue)
        Me.ugbMain4.Controls.Add(Me.lblRevenue)
        Me.ugbMain4.Location = New System.Drawing.Point(60, 629)
        Me.ugbMain4.Name = "ugbMain4"
        Me.ugbMain4.Size = New System.Drawing.Size(1145, 450)
        Me.ugbMain4.TabIndex = 777
        Me.ugbMain4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'chtRevenue
        '
        Me.chtRevenue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtRevenue.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.White
        PaintElement2.Stroke = System.Drawing.Color.White
        Me.chtRevenue.Axis.PE = PaintElement2
        Me.chtRevenue.Axis.X.Extent = 10
        Me.chtRevenue.Axis.X.Labels.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Axis.X.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtRevenue.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtRevenue.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X.Labels.Visible = False
        Me.chtRevenue.Axis.X.LineColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Axis.X.LineThickness = 1
        Me.chtRevenue.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.X.MajorGridLines.Visible = False
        Me.chtRevenue.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.X.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.X.Visible = True
        Me.chtRevenue.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtRevenue.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtRevenue.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtRevenue.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.X2.LineThickness = 1
        Me.chtRevenue.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.X2.MajorGridLines.Visible = True
        Me.chtRevenue.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.X2.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.X2.Visible = False
        Me.chtRevenue.Axis.Y.Extent = 60
        Me.chtRevenue.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chtRevenue.Axis.Y.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtRevenue.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtRevenue.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtRevenue.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtRevenue.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Y.LineColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Axis.Y.LineThickness = 1
        Me.chtRevenue.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtRevenue.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Y.MajorGridLines.Visible = False
        Me.chtRevenue.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtRevenue.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtRevenue.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtRevenue.Axis.Y.MinorGridLines.Visible = False
        Me.chtRevenue.Axis.Y.RangeMin = 10.0R
        Me.chtRevenue.Axis.Y.TickmarkInterval = 50.0R
        Me.chtRevenue.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Number
        Me.chtRevenue.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Y.Visible = True
        Me.chtRevenue.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtRevenue.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtRevenue.Axis.Y2.TickmarkInterval = 50.0R
        Me.chtRevenue.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtRevenue.Axis.Y2.Visible = False
        Me.chtRevenue.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtRevenue.Axis.Z.Labels.ItemFormatString = ""
        Me.chtRevenue.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtRevenue.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtRevenue.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtRevenue.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.chtRevenue.ColorModel.Skin.ApplyRowWise = False
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement3.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement4.StrokeWidth = 0
        PaintElement4.Texture = Infragistics.UltraChart.Shared.Styles.TexturePresets.Wood7
        Me.chtRevenue.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement3, PaintElement4})
        Me.chtRevenue.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtRevenue.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtRevenue.Legend.BorderThickness = 0
        Me.chtRevenue.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.chtRevenue.Legend.Margins.Left = 650
        Me.chtRevenue.Legend.Margins.Top = 25
        Me.chtRevenue.Legend.SpanPercentage = 20
        Me.chtRevenue.Legend.Visible = True
        Me.chtRevenue.Location = New System.Drawing.Point(41, 93)
        Me.chtRevenue.Name = "chtRevenue"
        Me.chtRevenue.Size = New System.Drawing.Size(1016, 322)
        Me.chtRevenue.TabIndex = 767
        Me.chtRevenue.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseMove
        Me.chtRevenue.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtRevenue.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lblRevenue
        '
        Me.lblRevenue.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRevenue.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblRevenue.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblRevenue.ForeColor = System.Drawing.Color.White
        Me.lblRevenue.Location = New System.Drawing.Point(0, 2)
        Me.lblRevenue.Name = "lblRevenue"
        Me.lblRevenue.Size = New System.Drawing.Size(1143, 42)
        Me.lblRevenue.TabIndex = 720
        Me.lblRevenue.Text = "Overview"
        Me.lblRevenue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDash_Org_Std
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 1100)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1414, 881)
        Me.Controls.Add(Me.ugbMain4)
        Me.Controls.Add(Me.ugbMain2)
        Me.Controls.Add(Me.pnlOrgTitle)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmDash_Org_Std"
        Me.ShowInTaskbar = False
        Me.Text = "Organization Dashboard"
        Me.pnlOrgTitle.ResumeLayout(False)
        Me.pnlOrgTitle.PerformLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOrgDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbMain2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMain2.ResumeLayout(False)
        Me.ugbMain2.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.ucPieChartFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbMain4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMain4.ResumeLayout(False)
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlOrgTitle As System.Windows.Forms.Panel
    Friend WithEvents btnDashExit As System.Windows.Forms.Button
    Friend WithEvents lblCurrMonth As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents ugbMain2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblFollowUps As System.Windows.Forms.Label
    Friend WithEvents lblPchartFupType As System.Windows.Forms.Label
    Private WithEvents ucPieChartFollowUp As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents ugbMain4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblRevenue As System.Windows.Forms.Label
    Private WithEvents chtRevenue As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents pbOrgDashboard As System.Windows.Forms.PictureBox
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblQuotCount As System.Windows.Forms.Label
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents lblQuotAmount As System.Windows.Forms.Label
End Class
