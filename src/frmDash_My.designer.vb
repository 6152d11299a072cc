Partial Class frmDash_My
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PaintElement8 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim DoughnutChartAppearance3 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance()
        Dim GradientEffect3 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement9 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim DoughnutChartAppearance4 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance()
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim PaintElement10 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim DoughnutChartAppearance5 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance()
        Dim GradientEffect5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement11 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim DoughnutChartAppearance6 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance()
        Dim GradientEffect6 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Texture1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPchartQuotation = New System.Windows.Forms.Label()
        Me.cmsQuotation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiQuotationType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBrand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQuotZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ucPieChartQuotations = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ugbSub5 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.lblTax = New System.Windows.Forms.Label()
        Me.ugbSub6 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDiscountAmount = New System.Windows.Forms.Label()
        Me.lblDiscount = New System.Windows.Forms.Label()
        Me.ugbSub7 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblQuotAmount = New System.Windows.Forms.Label()
        Me.lblQuotCount = New System.Windows.Forms.Label()
        Me.lblQuotation = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPieChartProducts = New System.Windows.Forms.Label()
        Me.ucPieChartProducts = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ucPieChartLead = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.lblPchartLead = New System.Windows.Forms.Label()
        Me.ugbSub1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblNewLeads = New System.Windows.Forms.Label()
        Me.lblNewAmount = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.ugbSub2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblOpenLeads = New System.Windows.Forms.Label()
        Me.lblOpenAmount = New System.Windows.Forms.Label()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ucPcClosure = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.lblPchartClosure = New System.Windows.Forms.Label()
        Me.cmsClosure = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiClosure = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLost = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiClosureZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblCancelLeads = New System.Windows.Forms.Label()
        Me.lblCancel = New System.Windows.Forms.Label()
        Me.lblCancelAmount = New System.Windows.Forms.Label()
        Me.ugbSub4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblLostLeads = New System.Windows.Forms.Label()
        Me.lblLostAmount = New System.Windows.Forms.Label()
        Me.lblLost = New System.Windows.Forms.Label()
        Me.ugbSub3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblWonLeads = New System.Windows.Forms.Label()
        Me.lblWonAmount = New System.Windows.Forms.Label()
        Me.lblWon = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chtOverview = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.lblQuotationChart = New System.Windows.Forms.Label()
        Me.cmsOverview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMontlhy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDaily = New System.Windows.Forms.ToolStripMenuItem()
        Me.picRefresh = New System.Windows.Forms.PictureBox()
        Me.picMyDash = New System.Windows.Forms.PictureBox()
        Me.btnDashExit = New System.Windows.Forms.Button()
        Me.lblCurrMonth = New System.Windows.Forms.Label()
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.ttDash_My = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsEnquiry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiProducts = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeadType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSource = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPriority = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiStage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeadZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.utcTeamDashboard = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.cmsQuotation.SuspendLayout()
        CType(Me.ucPieChartQuotations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub5.SuspendLayout()
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub6.SuspendLayout()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub7.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub1.SuspendLayout()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsClosure.SuspendLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub4.SuspendLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsOverview.SuspendLayout()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEnquiry.SuspendLayout()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeamDashboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.lblPchartQuotation)
        Me.UltraTabPageControl2.Controls.Add(Me.ucPieChartQuotations)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub5)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub6)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub7)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1253, 772)
        '
        'lblPchartQuotation
        '
        Me.lblPchartQuotation.AutoSize = True
        Me.lblPchartQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartQuotation.ContextMenuStrip = Me.cmsQuotation
        Me.lblPchartQuotation.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartQuotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartQuotation.Location = New System.Drawing.Point(594, 246)
        Me.lblPchartQuotation.Name = "lblPchartQuotation"
        Me.lblPchartQuotation.Size = New System.Drawing.Size(119, 14)
        Me.lblPchartQuotation.TabIndex = 721
        Me.lblPchartQuotation.Text = "Quotation Type ..."
        Me.lblPchartQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsQuotation
        '
        Me.cmsQuotation.BackColor = System.Drawing.Color.White
        Me.cmsQuotation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQuotationType, Me.tsmiBrand, Me.tsmiCustomers, Me.tsmiQuotZoom})
        Me.cmsQuotation.Name = "cmsProduct"
        Me.cmsQuotation.Size = New System.Drawing.Size(162, 92)
        '
        'tsmiQuotationType
        '
        Me.tsmiQuotationType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiQuotationType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiQuotationType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiQuotationType.Name = "tsmiQuotationType"
        Me.tsmiQuotationType.Size = New System.Drawing.Size(161, 22)
        Me.tsmiQuotationType.Text = "Quotation Type"
        Me.tsmiQuotationType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiBrand
        '
        Me.tsmiBrand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiBrand.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiBrand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiBrand.Name = "tsmiBrand"
        Me.tsmiBrand.Size = New System.Drawing.Size(161, 22)
        Me.tsmiBrand.Text = "Brand"
        Me.tsmiBrand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCustomers
        '
        Me.tsmiCustomers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCustomers.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCustomers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCustomers.Name = "tsmiCustomers"
        Me.tsmiCustomers.Size = New System.Drawing.Size(161, 22)
        Me.tsmiCustomers.Text = "Customers"
        Me.tsmiCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiQuotZoom
        '
        Me.tsmiQuotZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiQuotZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiQuotZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiQuotZoom.Name = "tsmiQuotZoom"
        Me.tsmiQuotZoom.Size = New System.Drawing.Size(161, 22)
        Me.tsmiQuotZoom.Text = "Zoom"
        Me.tsmiQuotZoom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucPieChartQuotations
        '
        Me.ucPieChartQuotations.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartQuotations.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement8.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement8.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartQuotations.Axis.PE = PaintElement8
        Me.ucPieChartQuotations.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotations.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.X.LineThickness = 1
        Me.ucPieChartQuotations.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartQuotations.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.X.Visible = False
        Me.ucPieChartQuotations.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotations.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.X2.LineThickness = 1
        Me.ucPieChartQuotations.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartQuotations.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.X2.Visible = False
        Me.ucPieChartQuotations.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartQuotations.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Y.LineThickness = 1
        Me.ucPieChartQuotations.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartQuotations.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.Y.Visible = False
        Me.ucPieChartQuotations.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotations.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Y2.LineThickness = 1
        Me.ucPieChartQuotations.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartQuotations.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.Y2.Visible = False
        Me.ucPieChartQuotations.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotations.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Z.LineThickness = 1
        Me.ucPieChartQuotations.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.Z.Visible = False
        Me.ucPieChartQuotations.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotations.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotations.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotations.Axis.Z2.LineThickness = 1
        Me.ucPieChartQuotations.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartQuotations.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotations.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartQuotations.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartQuotations.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotations.Axis.Z2.Visible = False
        Me.ucPieChartQuotations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartQuotations.Border.Color = System.Drawing.Color.White
        Me.ucPieChartQuotations.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotations.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartQuotations.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartQuotations.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance3.InnerRadius = 99
        DoughnutChartAppearance3.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        DoughnutChartAppearance3.RadiusFactor = 80
        Me.ucPieChartQuotations.DoughnutChart = DoughnutChartAppearance3
        Me.ucPieChartQuotations.Effects.Effects.Add(GradientEffect3)
        Me.ucPieChartQuotations.EmptyChartText = "Data Not Available. "
        Me.ucPieChartQuotations.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartQuotations.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartQuotations.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotations.Legend.Margins.Bottom = 0
        Me.ucPieChartQuotations.Legend.Margins.Left = 80
        Me.ucPieChartQuotations.Legend.Margins.Right = 0
        Me.ucPieChartQuotations.Legend.Margins.Top = 80
        Me.ucPieChartQuotations.Legend.SpanPercentage = 50
        Me.ucPieChartQuotations.Legend.Visible = True
        Me.ucPieChartQuotations.Location = New System.Drawing.Point(271, 278)
        Me.ucPieChartQuotations.Name = "ucPieChartQuotations"
        Me.ucPieChartQuotations.Size = New System.Drawing.Size(843, 371)
        Me.ucPieChartQuotations.TabIndex = 726
        Me.ucPieChartQuotations.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotations.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartQuotations.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotations.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub5
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub5.Appearance = Appearance2
        Me.ugbSub5.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance3.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub5.ContentAreaAppearance = Appearance3
        Me.ugbSub5.Controls.Add(Me.lblTaxAmount)
        Me.ugbSub5.Controls.Add(Me.lblTax)
        Me.ugbSub5.Location = New System.Drawing.Point(758, 41)
        Me.ugbSub5.Name = "ugbSub5"
        Me.ugbSub5.Size = New System.Drawing.Size(190, 174)
        Me.ugbSub5.TabIndex = 763
        Me.ugbSub5.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblTaxAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTaxAmount.Location = New System.Drawing.Point(28, 110)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblTaxAmount.TabIndex = 44
        Me.lblTaxAmount.Text = "Amount"
        Me.lblTaxAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblTax.ForeColor = System.Drawing.Color.Black
        Me.lblTax.Location = New System.Drawing.Point(80, 60)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(30, 16)
        Me.lblTax.TabIndex = 12
        Me.lblTax.Text = "Tax"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub6
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub6.Appearance = Appearance4
        Me.ugbSub6.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance5.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub6.ContentAreaAppearance = Appearance5
        Me.ugbSub6.Controls.Add(Me.lblDiscountAmount)
        Me.ugbSub6.Controls.Add(Me.lblDiscount)
        Me.ugbSub6.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub6.Name = "ugbSub6"
        Me.ugbSub6.Size = New System.Drawing.Size(190, 174)
        Me.ugbSub6.TabIndex = 764
        Me.ugbSub6.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblDiscountAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDiscountAmount.Location = New System.Drawing.Point(28, 110)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblDiscountAmount.TabIndex = 43
        Me.lblDiscountAmount.Text = "Amount"
        Me.lblDiscountAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = True
        Me.lblDiscount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscount.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblDiscount.ForeColor = System.Drawing.Color.Black
        Me.lblDiscount.Location = New System.Drawing.Point(62, 60)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(65, 16)
        Me.lblDiscount.TabIndex = 15
        Me.lblDiscount.Text = "Discount"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub7
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance24.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub7.Appearance = Appearance24
        Me.ugbSub7.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.White
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance25.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub7.ContentAreaAppearance = Appearance25
        Me.ugbSub7.Controls.Add(Me.lblQuotAmount)
        Me.ugbSub7.Controls.Add(Me.lblQuotCount)
        Me.ugbSub7.Controls.Add(Me.lblQuotation)
        Me.ugbSub7.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub7.Name = "ugbSub7"
        Me.ugbSub7.Size = New System.Drawing.Size(190, 174)
        Me.ugbSub7.TabIndex = 763
        Me.ugbSub7.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblQuotAmount
        '
        Me.lblQuotAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblQuotAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotAmount.Location = New System.Drawing.Point(29, 120)
        Me.lblQuotAmount.Name = "lblQuotAmount"
        Me.lblQuotAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblQuotAmount.TabIndex = 42
        Me.lblQuotAmount.Text = "Amount"
        Me.lblQuotAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotCount
        '
        Me.lblQuotCount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotCount.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblQuotCount.ForeColor = System.Drawing.Color.Black
        Me.lblQuotCount.Location = New System.Drawing.Point(25, 66)
        Me.lblQuotCount.Name = "lblQuotCount"
        Me.lblQuotCount.Size = New System.Drawing.Size(139, 40)
        Me.lblQuotCount.TabIndex = 19
        Me.lblQuotCount.Text = "9999"
        Me.lblQuotCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_My.SetToolTip(Me.lblQuotCount, "Quotation in this month")
        '
        'lblQuotation
        '
        Me.lblQuotation.AutoSize = True
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblQuotation.ForeColor = System.Drawing.Color.Black
        Me.lblQuotation.Location = New System.Drawing.Point(58, 29)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 18
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.lblPieChartProducts)
        Me.UltraTabPageControl5.Controls.Add(Me.ucPieChartProducts)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1253, 772)
        '
        'lblPieChartProducts
        '
        Me.lblPieChartProducts.AutoSize = True
        Me.lblPieChartProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblPieChartProducts.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPieChartProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPieChartProducts.Location = New System.Drawing.Point(593, 170)
        Me.lblPieChartProducts.Name = "lblPieChartProducts"
        Me.lblPieChartProducts.Size = New System.Drawing.Size(62, 14)
        Me.lblPieChartProducts.TabIndex = 729
        Me.lblPieChartProducts.Text = "Products"
        Me.lblPieChartProducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartProducts
        '
        Me.ucPieChartProducts.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartProducts.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement9.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement9.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartProducts.Axis.PE = PaintElement9
        Me.ucPieChartProducts.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartProducts.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X.LineThickness = 1
        Me.ucPieChartProducts.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X.Visible = False
        Me.ucPieChartProducts.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartProducts.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartProducts.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartProducts.Axis.X2.LineThickness = 1
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.X2.MinorGridLines.Visible = False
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
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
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
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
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
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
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
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartProducts.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Z2.Visible = False
        Me.ucPieChartProducts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartProducts.Border.Color = System.Drawing.Color.White
        Me.ucPieChartProducts.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance4.InnerRadius = 99
        DoughnutChartAppearance4.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        DoughnutChartAppearance4.RadiusFactor = 80
        Me.ucPieChartProducts.DoughnutChart = DoughnutChartAppearance4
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
        Me.ucPieChartProducts.Location = New System.Drawing.Point(205, 201)
        Me.ucPieChartProducts.Name = "ucPieChartProducts"
        Me.ucPieChartProducts.Size = New System.Drawing.Size(843, 371)
        Me.ucPieChartProducts.TabIndex = 728
        Me.ucPieChartProducts.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.ucPieChartLead)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPchartLead)
        Me.UltraTabPageControl1.Controls.Add(Me.ugbSub1)
        Me.UltraTabPageControl1.Controls.Add(Me.ugbSub2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(120, 21)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1253, 772)
        '
        'ucPieChartLead
        '
        Me.ucPieChartLead.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartLead.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement10.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement10.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartLead.Axis.PE = PaintElement10
        Me.ucPieChartLead.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartLead.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X.LineThickness = 1
        Me.ucPieChartLead.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.X.Visible = False
        Me.ucPieChartLead.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.X2.LineThickness = 1
        Me.ucPieChartLead.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.X2.Visible = False
        Me.ucPieChartLead.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartLead.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y.LineThickness = 1
        Me.ucPieChartLead.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Y.Visible = False
        Me.ucPieChartLead.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Y2.LineThickness = 1
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartLead.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Y2.Visible = False
        Me.ucPieChartLead.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartLead.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z.LineThickness = 1
        Me.ucPieChartLead.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Z.Visible = False
        Me.ucPieChartLead.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartLead.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartLead.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartLead.Axis.Z2.LineThickness = 1
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPieChartLead.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartLead.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartLead.Axis.Z2.Visible = False
        Me.ucPieChartLead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartLead.Border.Color = System.Drawing.Color.White
        Me.ucPieChartLead.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartLead.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartLead.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance5.InnerRadius = 99
        DoughnutChartAppearance5.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        DoughnutChartAppearance5.RadiusFactor = 80
        Me.ucPieChartLead.DoughnutChart = DoughnutChartAppearance5
        Me.ucPieChartLead.Effects.Effects.Add(GradientEffect5)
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
        Me.ucPieChartLead.Location = New System.Drawing.Point(292, 274)
        Me.ucPieChartLead.Name = "ucPieChartLead"
        Me.ucPieChartLead.Size = New System.Drawing.Size(843, 371)
        Me.ucPieChartLead.TabIndex = 727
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
        Me.lblPchartLead.Location = New System.Drawing.Point(599, 237)
        Me.lblPchartLead.Name = "lblPchartLead"
        Me.lblPchartLead.Size = New System.Drawing.Size(78, 14)
        Me.lblPchartLead.TabIndex = 726
        Me.lblPchartLead.Text = "Products ..."
        Me.lblPchartLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub1
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub1.Appearance = Appearance6
        Me.ugbSub1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub1.ContentAreaAppearance = Appearance7
        Me.ugbSub1.Controls.Add(Me.lblNewLeads)
        Me.ugbSub1.Controls.Add(Me.lblNewAmount)
        Me.ugbSub1.Controls.Add(Me.lblNew)
        Me.ugbSub1.Location = New System.Drawing.Point(409, 41)
        Me.ugbSub1.Name = "ugbSub1"
        Me.ugbSub1.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub1.TabIndex = 763
        Me.ugbSub1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblNewLeads
        '
        Me.lblNewLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblNewLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblNewLeads.ForeColor = System.Drawing.Color.Black
        Me.lblNewLeads.Location = New System.Drawing.Point(16, 40)
        Me.lblNewLeads.Name = "lblNewLeads"
        Me.lblNewLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblNewLeads.TabIndex = 1
        Me.lblNewLeads.Text = "9999"
        Me.lblNewLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_My.SetToolTip(Me.lblNewLeads, "New Leads in this month ")
        '
        'lblNewAmount
        '
        Me.lblNewAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblNewAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblNewAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNewAmount.Location = New System.Drawing.Point(22, 102)
        Me.lblNewAmount.Name = "lblNewAmount"
        Me.lblNewAmount.Size = New System.Drawing.Size(137, 29)
        Me.lblNewAmount.TabIndex = 2
        Me.lblNewAmount.Text = "Amount"
        Me.lblNewAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.BackColor = System.Drawing.Color.Transparent
        Me.lblNew.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblNew.ForeColor = System.Drawing.Color.Black
        Me.lblNew.Location = New System.Drawing.Point(72, 15)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(36, 16)
        Me.lblNew.TabIndex = 0
        Me.lblNew.Text = "New"
        Me.lblNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub2
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance32.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub2.Appearance = Appearance32
        Me.ugbSub2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.White
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance33.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub2.ContentAreaAppearance = Appearance33
        Me.ugbSub2.Controls.Add(Me.lblOpenLeads)
        Me.ugbSub2.Controls.Add(Me.lblOpenAmount)
        Me.ugbSub2.Controls.Add(Me.lblOpen)
        Me.ugbSub2.Location = New System.Drawing.Point(650, 41)
        Me.ugbSub2.Name = "ugbSub2"
        Me.ugbSub2.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub2.TabIndex = 764
        Me.ugbSub2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblOpenLeads
        '
        Me.lblOpenLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblOpenLeads.ForeColor = System.Drawing.Color.Black
        Me.lblOpenLeads.Location = New System.Drawing.Point(20, 40)
        Me.lblOpenLeads.Name = "lblOpenLeads"
        Me.lblOpenLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblOpenLeads.TabIndex = 4
        Me.lblOpenLeads.Text = "9999"
        Me.lblOpenLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_My.SetToolTip(Me.lblOpenLeads, "Open leads till date")
        '
        'lblOpenAmount
        '
        Me.lblOpenAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblOpenAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOpenAmount.Location = New System.Drawing.Point(28, 102)
        Me.lblOpenAmount.Name = "lblOpenAmount"
        Me.lblOpenAmount.Size = New System.Drawing.Size(136, 29)
        Me.lblOpenAmount.TabIndex = 5
        Me.lblOpenAmount.Text = "Amount"
        Me.lblOpenAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpen
        '
        Me.lblOpen.AutoSize = True
        Me.lblOpen.BackColor = System.Drawing.Color.Transparent
        Me.lblOpen.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblOpen.ForeColor = System.Drawing.Color.Black
        Me.lblOpen.Location = New System.Drawing.Point(73, 15)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(42, 16)
        Me.lblOpen.TabIndex = 3
        Me.lblOpen.Text = "Open"
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.ucPcClosure)
        Me.UltraTabPageControl3.Controls.Add(Me.lblPchartClosure)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub8)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub4)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1253, 772)
        '
        'ucPcClosure
        '
        Me.ucPcClosure.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPcClosure.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement11.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement11.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPcClosure.Axis.PE = PaintElement11
        Me.ucPcClosure.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcClosure.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X.LineThickness = 1
        Me.ucPcClosure.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.X.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.X.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X.Visible = False
        Me.ucPcClosure.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.X2.LineThickness = 1
        Me.ucPcClosure.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.X2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.X2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X2.Visible = False
        Me.ucPcClosure.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPcClosure.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y.LineThickness = 1
        Me.ucPcClosure.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Y.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Y.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Y.Visible = False
        Me.ucPcClosure.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Y2.LineThickness = 1
        Me.ucPcClosure.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPcClosure.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Y2.Visible = False
        Me.ucPcClosure.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcClosure.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z.LineThickness = 1
        Me.ucPcClosure.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Z.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Z.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Z.Visible = False
        Me.ucPcClosure.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPcClosure.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPcClosure.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcClosure.Axis.Z2.LineThickness = 1
        Me.ucPcClosure.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.ucPcClosure.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Z2.Visible = False
        Me.ucPcClosure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPcClosure.Border.Color = System.Drawing.Color.White
        Me.ucPcClosure.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPcClosure.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        DoughnutChartAppearance6.InnerRadius = 99
        DoughnutChartAppearance6.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        DoughnutChartAppearance6.RadiusFactor = 80
        Me.ucPcClosure.DoughnutChart = DoughnutChartAppearance6
        Me.ucPcClosure.Effects.Effects.Add(GradientEffect6)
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
        Me.ucPcClosure.Location = New System.Drawing.Point(271, 278)
        Me.ucPcClosure.Name = "ucPcClosure"
        Me.ucPcClosure.Size = New System.Drawing.Size(843, 371)
        Me.ucPcClosure.TabIndex = 783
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
        Me.lblPchartClosure.Location = New System.Drawing.Point(588, 244)
        Me.lblPchartClosure.Name = "lblPchartClosure"
        Me.lblPchartClosure.Size = New System.Drawing.Size(71, 14)
        Me.lblPchartClosure.TabIndex = 782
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
        'ugbSub8
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance9
        Me.ugbSub8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance10
        Me.ugbSub8.Controls.Add(Me.lblCancelLeads)
        Me.ugbSub8.Controls.Add(Me.lblCancel)
        Me.ugbSub8.Controls.Add(Me.lblCancelAmount)
        Me.ugbSub8.Location = New System.Drawing.Point(756, 41)
        Me.ugbSub8.Name = "ugbSub8"
        Me.ugbSub8.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub8.TabIndex = 780
        Me.ugbSub8.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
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
        Me.ttDash_My.SetToolTip(Me.lblCancelLeads, "Cancel Leads in this month")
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
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub4.Appearance = Appearance11
        Me.ugbSub4.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub4.ContentAreaAppearance = Appearance12
        Me.ugbSub4.Controls.Add(Me.lblLostLeads)
        Me.ugbSub4.Controls.Add(Me.lblLostAmount)
        Me.ugbSub4.Controls.Add(Me.lblLost)
        Me.ugbSub4.Location = New System.Drawing.Point(523, 41)
        Me.ugbSub4.Name = "ugbSub4"
        Me.ugbSub4.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub4.TabIndex = 766
        Me.ugbSub4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblLostLeads
        '
        Me.lblLostLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblLostLeads.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold)
        Me.lblLostLeads.ForeColor = System.Drawing.Color.Red
        Me.lblLostLeads.Location = New System.Drawing.Point(19, 40)
        Me.lblLostLeads.Name = "lblLostLeads"
        Me.lblLostLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblLostLeads.TabIndex = 10
        Me.lblLostLeads.Text = "9999"
        Me.lblLostLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_My.SetToolTip(Me.lblLostLeads, "Lost Leads in this month")
        '
        'lblLostAmount
        '
        Me.lblLostAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblLostAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblLostAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLostAmount.Location = New System.Drawing.Point(33, 102)
        Me.lblLostAmount.Name = "lblLostAmount"
        Me.lblLostAmount.Size = New System.Drawing.Size(131, 29)
        Me.lblLostAmount.TabIndex = 11
        Me.lblLostAmount.Text = "Amount"
        Me.lblLostAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.BackColor = System.Drawing.Color.Transparent
        Me.lblLost.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLost.ForeColor = System.Drawing.Color.Black
        Me.lblLost.Location = New System.Drawing.Point(75, 15)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(36, 16)
        Me.lblLost.TabIndex = 9
        Me.lblLost.Text = "Lost"
        Me.lblLost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub3
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub3.Appearance = Appearance13
        Me.ugbSub3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.UltraFlat
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance14.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub3.ContentAreaAppearance = Appearance14
        Me.ugbSub3.Controls.Add(Me.lblWonLeads)
        Me.ugbSub3.Controls.Add(Me.lblWonAmount)
        Me.ugbSub3.Controls.Add(Me.lblWon)
        Me.ugbSub3.Location = New System.Drawing.Point(286, 41)
        Me.ugbSub3.Name = "ugbSub3"
        Me.ugbSub3.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub3.TabIndex = 765
        Me.ugbSub3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblWonLeads
        '
        Me.lblWonLeads.BackColor = System.Drawing.Color.Transparent
        Me.lblWonLeads.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblWonLeads.ForeColor = System.Drawing.Color.Black
        Me.lblWonLeads.Location = New System.Drawing.Point(20, 40)
        Me.lblWonLeads.Name = "lblWonLeads"
        Me.lblWonLeads.Size = New System.Drawing.Size(149, 40)
        Me.lblWonLeads.TabIndex = 7
        Me.lblWonLeads.Text = "9999"
        Me.lblWonLeads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttDash_My.SetToolTip(Me.lblWonLeads, "Won Leads in this month")
        '
        'lblWonAmount
        '
        Me.lblWonAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblWonAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblWonAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblWonAmount.Location = New System.Drawing.Point(36, 102)
        Me.lblWonAmount.Name = "lblWonAmount"
        Me.lblWonAmount.Size = New System.Drawing.Size(129, 29)
        Me.lblWonAmount.TabIndex = 8
        Me.lblWonAmount.Text = "Amount"
        Me.lblWonAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWon
        '
        Me.lblWon.AutoSize = True
        Me.lblWon.BackColor = System.Drawing.Color.Transparent
        Me.lblWon.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblWon.ForeColor = System.Drawing.Color.Black
        Me.lblWon.Location = New System.Drawing.Point(76, 15)
        Me.lblWon.Name = "lblWon"
        Me.lblWon.Size = New System.Drawing.Size(36, 16)
        Me.lblWon.TabIndex = 6
        Me.lblWon.Text = "Won"
        Me.lblWon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.chtOverview)
        Me.UltraTabPageControl4.Controls.Add(Me.lblQuotationChart)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1253, 772)
        '
        'chtOverview
        '
        Me.chtOverview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtOverview.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.White
        PaintElement1.Stroke = System.Drawing.Color.White
        Me.chtOverview.Axis.PE = PaintElement1
        Me.chtOverview.Axis.X.Extent = 20
        Me.chtOverview.Axis.X.Labels.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Axis.X.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtOverview.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X.Labels.Visible = False
        Me.chtOverview.Axis.X.LineColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Axis.X.LineThickness = 1
        Me.chtOverview.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.X.MajorGridLines.Visible = False
        Me.chtOverview.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.X.MinorGridLines.Visible = False
        Me.chtOverview.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.X.Visible = True
        Me.chtOverview.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtOverview.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chtOverview.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.X2.LineThickness = 1
        Me.chtOverview.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.X2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.X2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.X2.Visible = False
        Me.chtOverview.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.chtOverview.Axis.Y.Labels.FontColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.chtOverview.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chtOverview.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtOverview.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y.LineColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Axis.Y.LineThickness = 1
        Me.chtOverview.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Y.MajorGridLines.Visible = False
        Me.chtOverview.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Y.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y.RangeMin = 10.0R
        Me.chtOverview.Axis.Y.TickmarkInterval = 40.0R
        Me.chtOverview.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Minutes
        Me.chtOverview.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y.Visible = True
        Me.chtOverview.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtOverview.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Y2.LineThickness = 1
        Me.chtOverview.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Y2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Y2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y2.TickmarkInterval = 40.0R
        Me.chtOverview.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y2.Visible = False
        Me.chtOverview.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Z.Labels.ItemFormatString = ""
        Me.chtOverview.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.LineThickness = 1
        Me.chtOverview.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Z.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Z.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Z.Visible = False
        Me.chtOverview.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Z2.Labels.ItemFormatString = ""
        Me.chtOverview.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.LineThickness = 1
        Me.chtOverview.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chtOverview.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Z2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        Me.chtOverview.Axis.Z2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Z2.Visible = False
        Me.chtOverview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chtOverview.Border.Color = System.Drawing.Color.Empty
        Me.chtOverview.Border.Thickness = 0
        Me.chtOverview.ColorModel.AlphaLevel = CType(150, Byte)
        Me.chtOverview.ColorModel.ColorBegin = System.Drawing.Color.White
        Me.chtOverview.ColorModel.ColorEnd = System.Drawing.Color.White
        Me.chtOverview.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.Office2007Style
        Me.chtOverview.ColorModel.Skin.ApplyRowWise = False
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement2.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        Texture1.StrokeWidth = 0
        Texture1.Texture = Infragistics.UltraChart.Shared.Styles.TexturePresets.LightVertical
        Me.chtOverview.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement2, Texture1})
        Me.chtOverview.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtOverview.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtOverview.Legend.BorderThickness = 0
        Me.chtOverview.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Left
        Me.chtOverview.Legend.Margins.Left = 600
        Me.chtOverview.Legend.Margins.Top = 10
        Me.chtOverview.Legend.SpanPercentage = 10
        Me.chtOverview.Legend.Visible = True
        Me.chtOverview.Location = New System.Drawing.Point(46, 92)
        Me.chtOverview.Name = "chtOverview"
        Me.chtOverview.Size = New System.Drawing.Size(1163, 588)
        Me.chtOverview.TabIndex = 769
        Me.chtOverview.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseClick
        Me.chtOverview.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtOverview.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lblQuotationChart
        '
        Me.lblQuotationChart.AutoSize = True
        Me.lblQuotationChart.BackColor = System.Drawing.Color.White
        Me.lblQuotationChart.ContextMenuStrip = Me.cmsOverview
        Me.lblQuotationChart.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotationChart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotationChart.Location = New System.Drawing.Point(1044, 36)
        Me.lblQuotationChart.Name = "lblQuotationChart"
        Me.lblQuotationChart.Size = New System.Drawing.Size(114, 23)
        Me.lblQuotationChart.TabIndex = 768
        Me.lblQuotationChart.Text = "Monthly ..."
        Me.lblQuotationChart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Image = Global.QuotationTracker.My.Resources.Resources.D2018_refresh
        Me.picRefresh.Location = New System.Drawing.Point(1255, 20)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(30, 30)
        Me.picRefresh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRefresh.TabIndex = 59
        Me.picRefresh.TabStop = False
        '
        'picMyDash
        '
        Me.picMyDash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMyDash.Image = Global.QuotationTracker.My.Resources.Resources.D2018_My
        Me.picMyDash.Location = New System.Drawing.Point(37, 22)
        Me.picMyDash.Name = "picMyDash"
        Me.picMyDash.Size = New System.Drawing.Size(34, 33)
        Me.picMyDash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyDash.TabIndex = 58
        Me.picMyDash.TabStop = False
        Me.ttDash_My.SetToolTip(Me.picMyDash, "My")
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
        Me.btnDashExit.Location = New System.Drawing.Point(1315, 20)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 53
        Me.btnDashExit.Text = "r"
        Me.ttDash_My.SetToolTip(Me.btnDashExit, "Close (Esc)")
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.Silver
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(990, 17)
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
        Me.lbltitle.ForeColor = System.Drawing.Color.Silver
        Me.lbltitle.Location = New System.Drawing.Point(90, 21)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(399, 38)
        Me.lbltitle.TabIndex = 38
        Me.lbltitle.Text = "Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.tsmiLeadZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tsmiLeadZoom.Name = "tsmiLeadZoom"
        Me.tsmiLeadZoom.Size = New System.Drawing.Size(132, 22)
        Me.tsmiLeadZoom.Text = "Zoom"
        '
        'utcTeamDashboard
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BorderColor = System.Drawing.Color.Transparent
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.FontData.Name = "Montserrat"
        Appearance15.FontData.SizeInPoints = 11.0!
        Appearance15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.utcTeamDashboard.ActiveTabAppearance = Appearance15
        Me.utcTeamDashboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance16.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Appearance16.FontData.Name = "Verdana"
        Appearance16.FontData.SizeInPoints = 11.0!
        Appearance16.ForeColor = System.Drawing.Color.White
        Me.utcTeamDashboard.Appearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Me.utcTeamDashboard.ClientAreaAppearance = Appearance17
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl2)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl4)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl3)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl5)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance26.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance26.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Me.utcTeamDashboard.HotTrackAppearance = Appearance26
        Me.utcTeamDashboard.Location = New System.Drawing.Point(0, 78)
        Me.utcTeamDashboard.Name = "utcTeamDashboard"
        Me.utcTeamDashboard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeamDashboard.Size = New System.Drawing.Size(1374, 794)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance27.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance27.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Me.utcTeamDashboard.TabHeaderAreaAppearance = Appearance27
        Me.utcTeamDashboard.TabIndex = 61
        Me.utcTeamDashboard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.utcTeamDashboard.TabPadding = New System.Drawing.Size(10, 10)
        Me.utcTeamDashboard.TabPageMargins.Top = 20
        Tab7.Key = "tbQuotations"
        Tab7.TabPage = Me.UltraTabPageControl2
        Tab7.Text = "Quotations"
        Tab2.Key = "tbProducts"
        Tab2.TabPage = Me.UltraTabPageControl5
        Tab2.Text = "Products"
        Tab3.Key = "tbConversions"
        Tab3.TabPage = Me.UltraTabPageControl1
        Tab3.Text = "Leads"
        Tab4.Key = "tbClosure"
        Tab4.TabPage = Me.UltraTabPageControl3
        Tab4.Text = "Closure"
        Tab5.Key = "tbOverview"
        Tab5.TabPage = Me.UltraTabPageControl4
        Tab5.Text = "Overview"
        Me.utcTeamDashboard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab7, Tab2, Tab3, Tab4, Tab5})
        Me.utcTeamDashboard.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.utcTeamDashboard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1253, 772)
        '
        'frmDash_My
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1374, 881)
        Me.Controls.Add(Me.utcTeamDashboard)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.lblCurrMonth)
        Me.Controls.Add(Me.btnDashExit)
        Me.Controls.Add(Me.picMyDash)
        Me.Controls.Add(Me.picRefresh)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDash_My"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "My Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.cmsQuotation.ResumeLayout(False)
        CType(Me.ucPieChartQuotations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub5.ResumeLayout(False)
        Me.ugbSub5.PerformLayout()
        CType(Me.ugbSub6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub6.ResumeLayout(False)
        Me.ugbSub6.PerformLayout()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub7.ResumeLayout(False)
        Me.ugbSub7.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.ucPieChartLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub1.ResumeLayout(False)
        Me.ugbSub1.PerformLayout()
        CType(Me.ugbSub2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub2.ResumeLayout(False)
        Me.ugbSub2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsClosure.ResumeLayout(False)
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub4.ResumeLayout(False)
        Me.ugbSub4.PerformLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub3.ResumeLayout(False)
        Me.ugbSub3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsOverview.ResumeLayout(False)
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEnquiry.ResumeLayout(False)
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeamDashboard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
