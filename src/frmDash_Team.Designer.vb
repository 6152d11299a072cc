Partial Class frmDash_Team
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim DoughnutChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ucPieChartLead = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblPchartLead = New System.Windows.Forms.Label
        Me.ugbSub1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblNewAmount = New System.Windows.Forms.Label
        Me.lblNewLeads = New System.Windows.Forms.Label
        Me.lblNew = New System.Windows.Forms.Label
        Me.ugbSub2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblOpenAmount = New System.Windows.Forms.Label
        Me.lblOpenLeads = New System.Windows.Forms.Label
        Me.lblOpen = New System.Windows.Forms.Label
        Me.ugbSub5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblUnassignLeads = New System.Windows.Forms.Label
        Me.lblUnassigned = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ucPieChartQuotation = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblPchartQuotation = New System.Windows.Forms.Label
        Me.cmsTeamQuotation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiQuotType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBrand = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.ugbSub6 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblQuotAmount = New System.Windows.Forms.Label
        Me.lblQuotCount = New System.Windows.Forms.Label
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.ugbSub7 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDiscountAmount = New System.Windows.Forms.Label
        Me.lblDiscount = New System.Windows.Forms.Label
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblPieChartProducts = New System.Windows.Forms.Label
        Me.ucPieChartProducts = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ucPcClosure = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblPchartClosure = New System.Windows.Forms.Label
        Me.cmsClosure = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiClosure = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLost = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiClosureZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblCancelLeads = New System.Windows.Forms.Label
        Me.lblCancel = New System.Windows.Forms.Label
        Me.lblCancelAmount = New System.Windows.Forms.Label
        Me.ugbSub4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblLostAmount = New System.Windows.Forms.Label
        Me.lblLostLeads = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.ugbSub3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblWonAmount = New System.Windows.Forms.Label
        Me.lblWonLeads = New System.Windows.Forms.Label
        Me.lblWon = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ugbTopPerformer = New Infragistics.Win.Misc.UltraGroupBox
        Me.grdTopPerformer = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.pnlTitleSub1 = New System.Windows.Forms.Panel
        Me.lblGridPendingComplaints = New System.Windows.Forms.Label
        Me.pnlLine1 = New System.Windows.Forms.Panel
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chtRevenue = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblRevenueChart = New System.Windows.Forms.Label
        Me.cmsRevenue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMontlhy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDaily = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDashExit = New System.Windows.Forms.Button
        Me.lblCurrMonth = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.Label
        Me.pbTeam = New System.Windows.Forms.PictureBox
        Me.utcTeamDashboard = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblTitleTeam = New System.Windows.Forms.Label
        Me.picRefresh = New System.Windows.Forms.PictureBox
        Me.cmsEnquiry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiProducts = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRegion = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeadType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSource = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPriority = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStage = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeadZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.ttDash_Org = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub1.SuspendLayout()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub2.SuspendLayout()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub5.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ucPieChartQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTeamQuotation.SuspendLayout()
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub6.SuspendLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub7.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsClosure.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub4.SuspendLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub3.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ugbTopPerformer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbTopPerformer.SuspendLayout()
        CType(Me.grdTopPerformer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitleSub1.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chtRevenue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRevenue.SuspendLayout()
        CType(Me.pbTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeamDashboard.SuspendLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEnquiry.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.ucPieChartLead)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPchartLead)
        Me.UltraTabPageControl1.Controls.Add(Me.ugbSub1)
        Me.UltraTabPageControl1.Controls.Add(Me.ugbSub2)
        Me.UltraTabPageControl1.Controls.Add(Me.ugbSub5)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1204, 687)
        '
        'ucPieChartLead
        '
        Me.ucPieChartLead.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartLead.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartLead.Axis.PE = PaintElement1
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
        Me.ucPieChartLead.Axis.X.Visible = False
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
        Me.ucPieChartLead.Axis.Y.Visible = False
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
        Me.ucPieChartLead.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        DoughnutChartAppearance2.InnerRadius = 90
        DoughnutChartAppearance2.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartLead.DoughnutChart = DoughnutChartAppearance2
        Me.ucPieChartLead.Effects.Effects.Add(GradientEffect1)
        Me.ucPieChartLead.EmptyChartText = "Data Not Available. "
        Me.ucPieChartLead.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartLead.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartLead.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartLead.Legend.Margins.Bottom = 0
        Me.ucPieChartLead.Legend.Margins.Left = 80
        Me.ucPieChartLead.Legend.Margins.Right = 0
        Me.ucPieChartLead.Legend.Margins.Top = 80
        Me.ucPieChartLead.Legend.SpanPercentage = 50
        Me.ucPieChartLead.Legend.Visible = True
        Me.ucPieChartLead.Location = New System.Drawing.Point(310, 284)
        Me.ucPieChartLead.Name = "ucPieChartLead"
        Me.ucPieChartLead.Size = New System.Drawing.Size(611, 315)
        Me.ucPieChartLead.TabIndex = 723
        Me.ucPieChartLead.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartLead.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartLead.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblPchartLead
        '
        Me.lblPchartLead.AutoSize = True
        Me.lblPchartLead.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartLead.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartLead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartLead.Location = New System.Drawing.Point(578, 256)
        Me.lblPchartLead.Name = "lblPchartLead"
        Me.lblPchartLead.Size = New System.Drawing.Size(78, 14)
        Me.lblPchartLead.TabIndex = 722
        Me.lblPchartLead.Text = "Products ..."
        Me.lblPchartLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub1.Appearance = Appearance1
        Me.ugbSub1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedSoft
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub1.ContentAreaAppearance = Appearance2
        Me.ugbSub1.Controls.Add(Me.lblNewAmount)
        Me.ugbSub1.Controls.Add(Me.lblNewLeads)
        Me.ugbSub1.Controls.Add(Me.lblNew)
        Me.ugbSub1.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub1.Name = "ugbSub1"
        Me.ugbSub1.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub1.TabIndex = 763
        Me.ugbSub1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblNewAmount
        '
        Me.lblNewAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblNewAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblNewAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNewAmount.Location = New System.Drawing.Point(29, 103)
        Me.lblNewAmount.Name = "lblNewAmount"
        Me.lblNewAmount.Size = New System.Drawing.Size(133, 33)
        Me.lblNewAmount.TabIndex = 36
        Me.lblNewAmount.Text = "Amount"
        Me.lblNewAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNewLeads
        '
        Me.lblNewLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblNewLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblNewLeads.ForeColor = System.Drawing.Color.Black
        Me.lblNewLeads.Location = New System.Drawing.Point(21, 53)
        Me.lblNewLeads.Name = "lblNewLeads"
        Me.lblNewLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblNewLeads.TabIndex = 35
        Me.lblNewLeads.Text = "9999"
        Me.lblNewLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblNewLeads, "New Leads in this month ")
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblNew.ForeColor = System.Drawing.Color.Black
        Me.lblNew.Location = New System.Drawing.Point(77, 19)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(36, 16)
        Me.lblNew.TabIndex = 34
        Me.lblNew.Text = "New"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub2
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub2.Appearance = Appearance4
        Me.ugbSub2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedSoft
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub2.ContentAreaAppearance = Appearance5
        Me.ugbSub2.Controls.Add(Me.lblOpenAmount)
        Me.ugbSub2.Controls.Add(Me.lblOpenLeads)
        Me.ugbSub2.Controls.Add(Me.lblOpen)
        Me.ugbSub2.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub2.Name = "ugbSub2"
        Me.ugbSub2.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub2.TabIndex = 764
        Me.ugbSub2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblOpenAmount
        '
        Me.lblOpenAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblOpenAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOpenAmount.Location = New System.Drawing.Point(29, 103)
        Me.lblOpenAmount.Name = "lblOpenAmount"
        Me.lblOpenAmount.Size = New System.Drawing.Size(133, 33)
        Me.lblOpenAmount.TabIndex = 39
        Me.lblOpenAmount.Text = "Amount"
        Me.lblOpenAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpenLeads
        '
        Me.lblOpenLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblOpenLeads.ForeColor = System.Drawing.Color.Black
        Me.lblOpenLeads.Location = New System.Drawing.Point(21, 53)
        Me.lblOpenLeads.Name = "lblOpenLeads"
        Me.lblOpenLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblOpenLeads.TabIndex = 38
        Me.lblOpenLeads.Text = "9999"
        Me.lblOpenLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblOpenLeads, "Open leads till date")
        '
        'lblOpen
        '
        Me.lblOpen.AutoSize = True
        Me.lblOpen.BackColor = System.Drawing.Color.Transparent
        Me.lblOpen.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblOpen.ForeColor = System.Drawing.Color.Black
        Me.lblOpen.Location = New System.Drawing.Point(74, 19)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(42, 16)
        Me.lblOpen.TabIndex = 37
        Me.lblOpen.Text = "Open"
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub5
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub5.Appearance = Appearance7
        Me.ugbSub5.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedSoft
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub5.ContentAreaAppearance = Appearance8
        Me.ugbSub5.Controls.Add(Me.lblUnassignLeads)
        Me.ugbSub5.Controls.Add(Me.lblUnassigned)
        Me.ugbSub5.Location = New System.Drawing.Point(756, 41)
        Me.ugbSub5.Name = "ugbSub5"
        Me.ugbSub5.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub5.TabIndex = 767
        Me.ugbSub5.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblUnassignLeads
        '
        Me.lblUnassignLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblUnassignLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblUnassignLeads.ForeColor = System.Drawing.Color.Red
        Me.lblUnassignLeads.Location = New System.Drawing.Point(19, 54)
        Me.lblUnassignLeads.Name = "lblUnassignLeads"
        Me.lblUnassignLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblUnassignLeads.TabIndex = 62
        Me.lblUnassignLeads.Text = "9999"
        Me.lblUnassignLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_Org.SetToolTip(Me.lblUnassignLeads, "Un-Assigned Lead")
        '
        'lblUnassigned
        '
        Me.lblUnassigned.AutoSize = True
        Me.lblUnassigned.BackColor = System.Drawing.Color.Transparent
        Me.lblUnassigned.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblUnassigned.ForeColor = System.Drawing.Color.Black
        Me.lblUnassigned.Location = New System.Drawing.Point(27, 19)
        Me.lblUnassigned.Name = "lblUnassigned"
        Me.lblUnassigned.Size = New System.Drawing.Size(133, 16)
        Me.lblUnassigned.TabIndex = 61
        Me.lblUnassigned.Text = "Un-Assigned Leads"
        Me.lblUnassigned.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.ucPieChartQuotation)
        Me.UltraTabPageControl2.Controls.Add(Me.lblPchartQuotation)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub6)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub8)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub7)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1204, 687)
        '
        'ucPieChartQuotation
        '
        Me.ucPieChartQuotation.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartQuotation.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartQuotation.Axis.PE = PaintElement3
        Me.ucPieChartQuotation.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotation.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.X.LineThickness = 1
        Me.ucPieChartQuotation.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartQuotation.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.X.Visible = False
        Me.ucPieChartQuotation.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotation.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.X2.LineThickness = 1
        Me.ucPieChartQuotation.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartQuotation.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.X2.Visible = False
        Me.ucPieChartQuotation.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartQuotation.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartQuotation.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Y.Visible = False
        Me.ucPieChartQuotation.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
