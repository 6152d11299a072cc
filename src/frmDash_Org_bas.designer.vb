Partial Class frmDash_Org_Bas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement11 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement12 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement13 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement14 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect3 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement17 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Me.lblUnassignLeads = New System.Windows.Forms.Label()
        Me.lblFollowUps = New System.Windows.Forms.Label()
        Me.lblPendingLeads = New System.Windows.Forms.Label()
        Me.lblContactLeads = New System.Windows.Forms.Label()
        Me.ugbSub7 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblContacted = New System.Windows.Forms.Label()
        Me.lblPending = New System.Windows.Forms.Label()
        Me.ugbSub6 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ugbMain4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.chtRevenue = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.lblRevenue = New System.Windows.Forms.Label()
        Me.lblConversions = New System.Windows.Forms.Label()
        Me.ugbMain2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pnlOrgTitle = New System.Windows.Forms.Panel()
        Me.picRefresh = New System.Windows.Forms.PictureBox()
        Me.pbOrgDashboard = New System.Windows.Forms.PictureBox()
        Me.btnDashExit = New System.Windows.Forms.Button()
        Me.lblCurrMonth = New System.Windows.Forms.Label()
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.lblPchartLead = New System.Windows.Forms.Label()
        Me.ugbSub1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblNewAmount = New System.Windows.Forms.Label()
        Me.lblNewLeads = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblUnassigned = New System.Windows.Forms.Label()
        Me.ucPieChartLead = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ugbSub2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblOpenAmount = New System.Windows.Forms.Label()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.lblOpenLeads = New System.Windows.Forms.Label()
        Me.ugbMain1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ugbSub5 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ugbSub3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblWonLeads = New System.Windows.Forms.Label()
        Me.lblWon = New System.Windows.Forms.Label()
        Me.lblWonAmount = New System.Windows.Forms.Label()
        Me.ugbSub4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblLostAmount = New System.Windows.Forms.Label()
        Me.lblLostLeads = New System.Windows.Forms.Label()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.ugbClosure = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblCancelLeads = New System.Windows.Forms.Label()
        Me.lblCancel = New System.Windows.Forms.Label()
        Me.lblCancelAmount = New System.Windows.Forms.Label()
        Me.lblpcClosure = New System.Windows.Forms.Label()
        Me.ucPcClosure = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.lblclosure = New System.Windows.Forms.Label()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub7.SuspendLayout()
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub6.SuspendLayout()
        CType(Me.ugbMain4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMain4.SuspendLayout()
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMain2.SuspendLayout()
        Me.pnlOrgTitle.SuspendLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbOrgDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub1.SuspendLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub2.SuspendLayout()
        CType(Me.ugbMain1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMain1.SuspendLayout()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub5.SuspendLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub3.SuspendLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub4.SuspendLayout()
        CType(Me.ugbClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbClosure.SuspendLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUnassignLeads
        '
        Me.lblUnassignLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblUnassignLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblUnassignLeads.ForeColor = System.Drawing.Color.Red
        Me.lblUnassignLeads.Location = New System.Drawing.Point(21, 54)
        Me.lblUnassignLeads.Name = "lblUnassignLeads"
        Me.lblUnassignLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblUnassignLeads.TabIndex = 42
        Me.lblUnassignLeads.Text = "9999"
        Me.lblUnassignLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFollowUps
        '
        Me.lblFollowUps.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFollowUps.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFollowUps.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblFollowUps.ForeColor = System.Drawing.Color.White
        Me.lblFollowUps.Location = New System.Drawing.Point(-2, 0)
        Me.lblFollowUps.Name = "lblFollowUps"
        Me.lblFollowUps.Size = New System.Drawing.Size(1376, 42)
        Me.lblFollowUps.TabIndex = 91
        Me.lblFollowUps.Text = "Follow Ups"
        Me.lblFollowUps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPendingLeads
        '
        Me.lblPendingLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblPendingLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblPendingLeads.ForeColor = System.Drawing.Color.Red
        Me.lblPendingLeads.Location = New System.Drawing.Point(26, 74)
        Me.lblPendingLeads.Name = "lblPendingLeads"
        Me.lblPendingLeads.Size = New System.Drawing.Size(139, 40)
        Me.lblPendingLeads.TabIndex = 13
        Me.lblPendingLeads.Text = "9999"
        Me.lblPendingLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContactLeads
        '
        Me.lblContactLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblContactLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblContactLeads.ForeColor = System.Drawing.Color.Black
        Me.lblContactLeads.Location = New System.Drawing.Point(27, 74)
        Me.lblContactLeads.Name = "lblContactLeads"
        Me.lblContactLeads.Size = New System.Drawing.Size(139, 40)
        Me.lblContactLeads.TabIndex = 16
        Me.lblContactLeads.Text = "9999"
        Me.lblContactLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub7
        '
        Appearance38.BackColor = System.Drawing.Color.White
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance38.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub7.Appearance = Appearance38
        Me.ugbSub7.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance39.BackColor = System.Drawing.Color.White
        Appearance39.BackColor2 = System.Drawing.Color.White
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance39.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub7.ContentAreaAppearance = Appearance39
        Me.ugbSub7.Controls.Add(Me.lblContactLeads)
        Me.ugbSub7.Controls.Add(Me.lblContacted)
        Me.ugbSub7.Location = New System.Drawing.Point(704, 114)
        Me.ugbSub7.Name = "ugbSub7"
        Me.ugbSub7.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub7.TabIndex = 766
        Me.ugbSub7.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblContacted
        '
        Me.lblContacted.AutoSize = True
        Me.lblContacted.BackColor = System.Drawing.Color.Transparent
        Me.lblContacted.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblContacted.ForeColor = System.Drawing.Color.Black
        Me.lblContacted.Location = New System.Drawing.Point(58, 37)
        Me.lblContacted.Name = "lblContacted"
        Me.lblContacted.Size = New System.Drawing.Size(77, 16)
        Me.lblContacted.TabIndex = 15
        Me.lblContacted.Text = "Contacted"
        Me.lblContacted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPending
        '
        Me.lblPending.AutoSize = True
        Me.lblPending.BackColor = System.Drawing.Color.Transparent
        Me.lblPending.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblPending.ForeColor = System.Drawing.Color.Black
        Me.lblPending.Location = New System.Drawing.Point(66, 37)
        Me.lblPending.Name = "lblPending"
        Me.lblPending.Size = New System.Drawing.Size(59, 16)
        Me.lblPending.TabIndex = 12
        Me.lblPending.Text = "Pending"
        Me.lblPending.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub6
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.White
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance40.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub6.Appearance = Appearance40
        Me.ugbSub6.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.White
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance41.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub6.ContentAreaAppearance = Appearance41
        Me.ugbSub6.Controls.Add(Me.lblPendingLeads)
        Me.ugbSub6.Controls.Add(Me.lblPending)
        Me.ugbSub6.Location = New System.Drawing.Point(493, 114)
        Me.ugbSub6.Name = "ugbSub6"
        Me.ugbSub6.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub6.TabIndex = 765
        Me.ugbSub6.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ugbMain4
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbMain4.Appearance = Appearance11
        Me.ugbMain4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbMain4.ContentAreaAppearance = Appearance12
        Me.ugbMain4.Controls.Add(Me.chtRevenue)
        Me.ugbMain4.Controls.Add(Me.lblRevenue)
        Me.ugbMain4.Location = New System.Drawing.Point(24, 1387)
        Me.ugbMain4.Name = "ugbMain4"
        Me.ugbMain4.Size = New System.Drawing.Size(1374, 404)
        Me.ugbMain4.TabIndex = 782
        Me.ugbMain4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'chtRevenue
        '
        Me.chtRevenue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtRevenue.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement11.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement11.Fill = System.Drawing.Color.White
        PaintElement11.Stroke = System.Drawing.Color.White
        Me.chtRevenue.Axis.PE = PaintElement11
        Me.chtRevenue.Axis.X.Extent = 10
        Me.chtRevenue.Axis.X.Labels.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Axis.X.Labels.FontColor = System.Drawing.Color.DarkGray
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
        Me.chtRevenue.Axis.Y.TickmarkInterval = 40.0R
        Me.chtRevenue.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Auto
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
        Me.chtRevenue.Axis.Y2.TickmarkInterval = 40.0R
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
        PaintElement12.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement12.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement13.StrokeWidth = 0
        PaintElement13.Texture = CType(3, Infragistics.UltraChart.Shared.Styles.TexturePresets)
        Me.chtRevenue.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement12, PaintElement13})
        Me.chtRevenue.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtRevenue.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtRevenue.Legend.BorderThickness = 0
        Me.chtRevenue.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtRevenue.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtRevenue.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        Me.chtRevenue.Legend.Margins.Left = 650
        Me.chtRevenue.Legend.Margins.Top = 25
        Me.chtRevenue.Legend.SpanPercentage = 20
        Me.chtRevenue.Legend.Visible = True
        Me.chtRevenue.Location = New System.Drawing.Point(45, 63)
        Me.chtRevenue.Name = "chtRevenue"
        Me.chtRevenue.Size = New System.Drawing.Size(1305, 322)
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
        Me.lblRevenue.Location = New System.Drawing.Point(-1, 0)
        Me.lblRevenue.Name = "lblRevenue"
        Me.lblRevenue.Size = New System.Drawing.Size(1376, 36)
        Me.lblRevenue.TabIndex = 720
        Me.lblRevenue.Text = "Revenue"
        Me.lblRevenue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblConversions
        '
        Me.lblConversions.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConversions.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblConversions.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblConversions.ForeColor = System.Drawing.Color.White
        Me.lblConversions.Location = New System.Drawing.Point(0, 2)
        Me.lblConversions.Name = "lblConversions"
        Me.lblConversions.Size = New System.Drawing.Size(1376, 42)
        Me.lblConversions.TabIndex = 91
        Me.lblConversions.Text = "Leads"
        Me.lblConversions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbMain2
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance32.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbMain2.Appearance = Appearance32
        Me.ugbMain2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.White
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance42.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbMain2.ContentAreaAppearance = Appearance42
        Me.ugbMain2.Controls.Add(Me.ugbSub6)
        Me.ugbMain2.Controls.Add(Me.lblFollowUps)
        Me.ugbMain2.Controls.Add(Me.ugbSub7)
        Me.ugbMain2.Location = New System.Drawing.Point(24, 570)
        Me.ugbMain2.Name = "ugbMain2"
        Me.ugbMain2.Size = New System.Drawing.Size(1374, 342)
        Me.ugbMain2.TabIndex = 780
        Me.ugbMain2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        Me.pnlOrgTitle.Location = New System.Drawing.Point(-5, 1)
        Me.pnlOrgTitle.Name = "pnlOrgTitle"
        Me.pnlOrgTitle.Size = New System.Drawing.Size(1378, 82)
        Me.pnlOrgTitle.TabIndex = 778
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImage = My.Resources.Resources.Refesh2018
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Location = New System.Drawing.Point(1202, 33)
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
        Me.btnDashExit.Location = New System.Drawing.Point(1293, 28)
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
        Me.lblCurrMonth.Location = New System.Drawing.Point(1080, 30)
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
        'lblPchartLead
        '
        Me.lblPchartLead.AutoSize = True
        Me.lblPchartLead.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartLead.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartLead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartLead.Location = New System.Drawing.Point(1014, 77)
        Me.lblPchartLead.Name = "lblPchartLead"
        Me.lblPchartLead.Size = New System.Drawing.Size(62, 14)
        Me.lblPchartLead.TabIndex = 773
        Me.lblPchartLead.Text = "Products"
        Me.lblPchartLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub1
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub1.Appearance = Appearance17
        Me.ugbSub1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance18.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub1.ContentAreaAppearance = Appearance18
        Me.ugbSub1.Controls.Add(Me.lblNewAmount)
        Me.ugbSub1.Controls.Add(Me.lblNewLeads)
        Me.ugbSub1.Controls.Add(Me.lblNew)
        Me.ugbSub1.Location = New System.Drawing.Point(48, 128)
        Me.ugbSub1.Name = "ugbSub1"
        Me.ugbSub1.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub1.TabIndex = 768
        Me.ugbSub1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblNewAmount
        '
        Me.lblNewAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblNewAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblNewAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNewAmount.Location = New System.Drawing.Point(26, 103)
        Me.lblNewAmount.Name = "lblNewAmount"
        Me.lblNewAmount.Size = New System.Drawing.Size(133, 33)
        Me.lblNewAmount.TabIndex = 24
        Me.lblNewAmount.Text = "Amount"
        Me.lblNewAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNewLeads
        '
        Me.lblNewLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblNewLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblNewLeads.ForeColor = System.Drawing.Color.Black
        Me.lblNewLeads.Location = New System.Drawing.Point(18, 53)
        Me.lblNewLeads.Name = "lblNewLeads"
        Me.lblNewLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblNewLeads.TabIndex = 23
        Me.lblNewLeads.Text = "9999"
        Me.lblNewLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblNew.ForeColor = System.Drawing.Color.Black
        Me.lblNew.Location = New System.Drawing.Point(74, 18)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(36, 16)
        Me.lblNew.TabIndex = 22
        Me.lblNew.Text = "New"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUnassigned
        '
        Me.lblUnassigned.AutoSize = True
        Me.lblUnassigned.BackColor = System.Drawing.Color.Transparent
        Me.lblUnassigned.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblUnassigned.ForeColor = System.Drawing.Color.Black
        Me.lblUnassigned.Location = New System.Drawing.Point(24, 18)
        Me.lblUnassigned.Name = "lblUnassigned"
        Me.lblUnassigned.Size = New System.Drawing.Size(133, 16)
        Me.lblUnassigned.TabIndex = 41
        Me.lblUnassigned.Text = "Un-Assigned Leads"
        Me.lblUnassigned.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartLead
        '
        Me.ucPieChartLead.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartLead.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement14.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement14.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartLead.Axis.PE = PaintElement14
        Me.ucPieChartLead.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartLead.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X.LineThickness = 1
        Me.ucPieChartLead.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.X.Visible = True
        Me.ucPieChartLead.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X2.LineThickness = 1
        Me.ucPieChartLead.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.X2.Visible = False
        Me.ucPieChartLead.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartLead.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y.LineThickness = 1
        Me.ucPieChartLead.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Y.Visible = True
        Me.ucPieChartLead.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y2.LineThickness = 1
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Y2.Visible = False
        Me.ucPieChartLead.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartLead.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z.LineThickness = 1
        Me.ucPieChartLead.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Z.Visible = False
        Me.ucPieChartLead.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z2.LineThickness = 1
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Z2.Visible = False
        Me.ucPieChartLead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartLead.Border.Color = System.Drawing.Color.White
        Me.ucPieChartLead.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartLead.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.PastelSkin
        Me.ucPieChartLead.Effects.Effects.Add(GradientEffect3)
        Me.ucPieChartLead.EmptyChartText = "Data Not Available. "
        Me.ucPieChartLead.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartLead.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartLead.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartLead.Legend.Margins.Bottom = 0
        Me.ucPieChartLead.Legend.Margins.Left = 50
        Me.ucPieChartLead.Legend.Margins.Right = 0
        Me.ucPieChartLead.Legend.Margins.Top = 90
        Me.ucPieChartLead.Legend.SpanPercentage = 50
        Me.ucPieChartLead.Legend.Visible = True
        Me.ucPieChartLead.Location = New System.Drawing.Point(701, 81)
        Me.ucPieChartLead.Name = "ucPieChartLead"
        Me.ucPieChartLead.Size = New System.Drawing.Size(652, 246)
        Me.ucPieChartLead.TabIndex = 774
        Me.ucPieChartLead.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartLead.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartLead.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub2
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub2.Appearance = Appearance1
        Me.ugbSub2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance22.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub2.ContentAreaAppearance = Appearance22
        Me.ugbSub2.Controls.Add(Me.lblOpenAmount)
        Me.ugbSub2.Controls.Add(Me.lblOpen)
        Me.ugbSub2.Controls.Add(Me.lblOpenLeads)
        Me.ugbSub2.Location = New System.Drawing.Point(245, 128)
        Me.ugbSub2.Name = "ugbSub2"
        Me.ugbSub2.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub2.TabIndex = 769
        Me.ugbSub2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblOpenAmount
        '
        Me.lblOpenAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblOpenAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOpenAmount.Location = New System.Drawing.Point(18, 103)
        Me.lblOpenAmount.Name = "lblOpenAmount"
        Me.lblOpenAmount.Size = New System.Drawing.Size(155, 33)
        Me.lblOpenAmount.TabIndex = 27
        Me.lblOpenAmount.Text = "Amount"
        Me.lblOpenAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpen
        '
        Me.lblOpen.AutoSize = True
        Me.lblOpen.BackColor = System.Drawing.Color.Transparent
        Me.lblOpen.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblOpen.ForeColor = System.Drawing.Color.Black
        Me.lblOpen.Location = New System.Drawing.Point(74, 18)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(42, 16)
        Me.lblOpen.TabIndex = 25
        Me.lblOpen.Text = "Open"
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpenLeads
        '
        Me.lblOpenLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblOpenLeads.ForeColor = System.Drawing.Color.Black
        Me.lblOpenLeads.Location = New System.Drawing.Point(21, 53)
        Me.lblOpenLeads.Name = "lblOpenLeads"
        Me.lblOpenLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblOpenLeads.TabIndex = 26
        Me.lblOpenLeads.Text = "9999"
        Me.lblOpenLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbMain1
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance19.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbMain1.Appearance = Appearance19
        Me.ugbMain1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.White
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance23.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbMain1.ContentAreaAppearance = Appearance23
        Me.ugbMain1.Controls.Add(Me.lblConversions)
        Me.ugbMain1.Controls.Add(Me.lblPchartLead)
        Me.ugbMain1.Controls.Add(Me.ucPieChartLead)
        Me.ugbMain1.Controls.Add(Me.ugbSub1)
        Me.ugbMain1.Controls.Add(Me.ugbSub2)
        Me.ugbMain1.Controls.Add(Me.ugbSub5)
        Me.ugbMain1.Location = New System.Drawing.Point(23, 131)
        Me.ugbMain1.Name = "ugbMain1"
        Me.ugbMain1.Size = New System.Drawing.Size(1375, 369)
        Me.ugbMain1.TabIndex = 779
        Me.ugbMain1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ugbSub5
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub5.Appearance = Appearance5
        Me.ugbSub5.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance27.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub5.ContentAreaAppearance = Appearance27
        Me.ugbSub5.Controls.Add(Me.lblUnassignLeads)
        Me.ugbSub5.Controls.Add(Me.lblUnassigned)
        Me.ugbSub5.Location = New System.Drawing.Point(441, 128)
        Me.ugbSub5.Name = "ugbSub5"
        Me.ugbSub5.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub5.TabIndex = 772
        Me.ugbSub5.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ugbSub3
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub3.Appearance = Appearance2
        Me.ugbSub3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub3.ContentAreaAppearance = Appearance16
        Me.ugbSub3.Controls.Add(Me.lblWonLeads)
        Me.ugbSub3.Controls.Add(Me.lblWon)
        Me.ugbSub3.Controls.Add(Me.lblWonAmount)
        Me.ugbSub3.Location = New System.Drawing.Point(46, 115)
        Me.ugbSub3.Name = "ugbSub3"
        Me.ugbSub3.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub3.TabIndex = 770
        Me.ugbSub3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        'ugbSub4
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub4.Appearance = Appearance3
        Me.ugbSub4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub4.ContentAreaAppearance = Appearance9
        Me.ugbSub4.Controls.Add(Me.lblLostAmount)
        Me.ugbSub4.Controls.Add(Me.lblLostLeads)
        Me.ugbSub4.Controls.Add(Me.lblLost)
        Me.ugbSub4.Location = New System.Drawing.Point(243, 115)
        Me.ugbSub4.Name = "ugbSub4"
        Me.ugbSub4.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub4.TabIndex = 771
        Me.ugbSub4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        'ugbClosure
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbClosure.Appearance = Appearance4
        Me.ugbClosure.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbClosure.ContentAreaAppearance = Appearance10
        Me.ugbClosure.Controls.Add(Me.ugbSub8)
        Me.ugbClosure.Controls.Add(Me.lblpcClosure)
        Me.ugbClosure.Controls.Add(Me.ucPcClosure)
        Me.ugbClosure.Controls.Add(Me.lblclosure)
        Me.ugbClosure.Controls.Add(Me.ugbSub4)
        Me.ugbClosure.Controls.Add(Me.ugbSub3)
        Me.ugbClosure.Location = New System.Drawing.Point(24, 987)
        Me.ugbClosure.Name = "ugbClosure"
        Me.ugbClosure.Size = New System.Drawing.Size(1374, 341)
        Me.ugbClosure.TabIndex = 789
        Me.ugbClosure.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ugbSub8
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance8
        Me.ugbSub8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance15.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance15
        Me.ugbSub8.Controls.Add(Me.lblCancelLeads)
        Me.ugbSub8.Controls.Add(Me.lblCancel)
        Me.ugbSub8.Controls.Add(Me.lblCancelAmount)
        Me.ugbSub8.Location = New System.Drawing.Point(439, 115)
        Me.ugbSub8.Name = "ugbSub8"
        Me.ugbSub8.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub8.TabIndex = 771
        Me.ugbSub8.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblCancelLeads
        '
        Me.lblCancelLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblCancelLeads.ForeColor = System.Drawing.Color.Black
        Me.lblCancelLeads.Location = New System.Drawing.Point(18, 53)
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
        Me.lblCancel.Location = New System.Drawing.Point(66, 18)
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
        Me.lblCancelAmount.Location = New System.Drawing.Point(23, 103)
        Me.lblCancelAmount.Name = "lblCancelAmount"
        Me.lblCancelAmount.Size = New System.Drawing.Size(139, 33)
        Me.lblCancelAmount.TabIndex = 30
        Me.lblCancelAmount.Text = "Amount"
        Me.lblCancelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblpcClosure
        '
        Me.lblpcClosure.AutoSize = True
        Me.lblpcClosure.BackColor = System.Drawing.Color.Transparent
        Me.lblpcClosure.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblpcClosure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblpcClosure.Location = New System.Drawing.Point(1008, 70)
        Me.lblpcClosure.Name = "lblpcClosure"
        Me.lblpcClosure.Size = New System.Drawing.Size(55, 14)
        Me.lblpcClosure.TabIndex = 777
        Me.lblpcClosure.Text = "Closure"
        Me.lblpcClosure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPcClosure
        '
        Me.ucPcClosure.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPcClosure.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement17.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement17.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPcClosure.Axis.PE = PaintElement17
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
        Me.ucPcClosure.Axis.X.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X.Visible = True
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
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.LineThickness = 1
        Me.ucPcClosure.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X2.Visible = False
        Me.ucPcClosure.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPcClosure.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.LineThickness = 1
        Me.ucPcClosure.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Y.Visible = True
        Me.ucPcClosure.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.LineThickness = 1
        Me.ucPcClosure.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Y2.Visible = False
        Me.ucPcClosure.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcClosure.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.LineThickness = 1
        Me.ucPcClosure.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Z.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Z.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Z.Visible = False
        Me.ucPcClosure.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.LineThickness = 1
        Me.ucPcClosure.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Z2.Visible = False
        Me.ucPcClosure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPcClosure.Border.Color = System.Drawing.Color.White
        Me.ucPcClosure.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPcClosure.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.PastelSkin
        Me.ucPcClosure.Effects.Effects.Add(GradientEffect4)
        Me.ucPcClosure.EmptyChartText = "Data Not Available. "
        Me.ucPcClosure.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Legend.Margins.Bottom = 0
        Me.ucPcClosure.Legend.Margins.Left = 50
        Me.ucPcClosure.Legend.Margins.Right = 0
        Me.ucPcClosure.Legend.Margins.Top = 90
        Me.ucPcClosure.Legend.SpanPercentage = 50
        Me.ucPcClosure.Legend.Visible = True
        Me.ucPcClosure.Location = New System.Drawing.Point(701, 72)
        Me.ucPcClosure.Name = "ucPcClosure"
        Me.ucPcClosure.Size = New System.Drawing.Size(652, 246)
        Me.ucPcClosure.TabIndex = 778
        Me.ucPcClosure.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPcClosure.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblclosure
        '
        Me.lblclosure.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblclosure.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblclosure.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblclosure.ForeColor = System.Drawing.Color.White
        Me.lblclosure.Location = New System.Drawing.Point(1, 1)
        Me.lblclosure.Name = "lblclosure"
        Me.lblclosure.Size = New System.Drawing.Size(1372, 42)
        Me.lblclosure.TabIndex = 91
        Me.lblclosure.Text = "Closure"
        Me.lblclosure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDash_Org_Bas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 1850)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1431, 881)
        Me.Controls.Add(Me.ugbClosure)
        Me.Controls.Add(Me.ugbMain4)
        Me.Controls.Add(Me.ugbMain2)
        Me.Controls.Add(Me.pnlOrgTitle)
        Me.Controls.Add(Me.ugbMain1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmDash_Org_Bas"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Organization Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub7.ResumeLayout(False)
        Me.ugbSub7.PerformLayout()
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub6.ResumeLayout(False)
        Me.ugbSub6.PerformLayout()
        CType(Me.ugbMain4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMain4.ResumeLayout(False)
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbMain2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMain2.ResumeLayout(False)
        Me.pnlOrgTitle.ResumeLayout(False)
        Me.pnlOrgTitle.PerformLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbOrgDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub1.ResumeLayout(False)
        Me.ugbSub1.PerformLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub2.ResumeLayout(False)
        Me.ugbSub2.PerformLayout()
        CType(Me.ugbMain1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMain1.ResumeLayout(False)
        Me.ugbMain1.PerformLayout()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub5.ResumeLayout(False)
        Me.ugbSub5.PerformLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub3.ResumeLayout(False)
        Me.ugbSub3.PerformLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub4.ResumeLayout(False)
        Me.ugbSub4.PerformLayout()
        CType(Me.ugbClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbClosure.ResumeLayout(False)
        Me.ugbClosure.PerformLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
