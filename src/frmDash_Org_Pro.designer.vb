Partial Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect2 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim PaintElement5 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement6 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim PaintElement7 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPchartQuotationType = New System.Windows.Forms.Label()
        Me.cmsFollowUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiFollowUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFupZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ucPieChartQuotationType = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblQuotAmount = New System.Windows.Forms.Label()
        Me.lblQuotCount = New System.Windows.Forms.Label()
        Me.lblQuotation = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPchartEmployees = New System.Windows.Forms.Label()
        Me.ucPieChartEmployees = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ugbEmployee = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pnlLine1 = New System.Windows.Forms.Panel()
        Me.pnlTitleSub1 = New System.Windows.Forms.Panel()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.grdEmployee = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPchartProducts = New System.Windows.Forms.Label()
        Me.cmsEnquiry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeadType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSource = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPriority = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiStage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiClosure = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLost = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLeadZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ucPieChartProducts = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblpcCustomers = New System.Windows.Forms.Label()
        Me.ucPcCustomers = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chtOverview = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.utcTeamDashboard = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.picMyDash = New System.Windows.Forms.PictureBox()
        Me.ttDash_Org = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDashExit = New System.Windows.Forms.Button()
        Me.lbltitle = New System.Windows.Forms.Label()
        Me.lblCurrMonth = New System.Windows.Forms.Label()
        Me.picRefresh = New System.Windows.Forms.PictureBox()
        Me.lblTitleTab = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.cmsFollowUp.SuspendLayout()
        CType(Me.ucPieChartQuotationType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ucPieChartEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbEmployee.SuspendLayout()
        Me.pnlTitleSub1.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.cmsEnquiry.SuspendLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.ucPcCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeamDashboard.SuspendLayout()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.lblPchartQuotationType)
        Me.UltraTabPageControl2.Controls.Add(Me.ucPieChartQuotationType)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub8)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1253, 738)
        '
        'lblPchartQuotationType
        '
        Me.lblPchartQuotationType.AutoSize = True
        Me.lblPchartQuotationType.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartQuotationType.ContextMenuStrip = Me.cmsFollowUp
        Me.lblPchartQuotationType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartQuotationType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartQuotationType.Location = New System.Drawing.Point(749, 318)
        Me.lblPchartQuotationType.Name = "lblPchartQuotationType"
        Me.lblPchartQuotationType.Size = New System.Drawing.Size(103, 14)
        Me.lblPchartQuotationType.TabIndex = 715
        Me.lblPchartQuotationType.Text = "Quotation Type"
        Me.lblPchartQuotationType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsFollowUp
        '
        Me.cmsFollowUp.BackColor = System.Drawing.Color.White
        Me.cmsFollowUp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFollowUp, Me.tsmiFupZoom})
        Me.cmsFollowUp.Name = "cmsProduct"
        Me.cmsFollowUp.Size = New System.Drawing.Size(160, 48)
        '
        'tsmiFollowUp
        '
        Me.tsmiFollowUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiFollowUp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiFollowUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiFollowUp.Name = "tsmiFollowUp"
        Me.tsmiFollowUp.Size = New System.Drawing.Size(159, 22)
        Me.tsmiFollowUp.Text = "Follow-Up Type"
        Me.tsmiFollowUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiFupZoom
        '
        Me.tsmiFupZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiFupZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiFupZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiFupZoom.Name = "tsmiFupZoom"
        Me.tsmiFupZoom.Size = New System.Drawing.Size(159, 22)
        Me.tsmiFupZoom.Text = "Zoom"
        Me.tsmiFupZoom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucPieChartQuotationType
        '
        Me.ucPieChartQuotationType.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartQuotationType.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartQuotationType.Axis.PE = PaintElement1
        Me.ucPieChartQuotationType.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotationType.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.X.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartQuotationType.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.X.Visible = True
        Me.ucPieChartQuotationType.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotationType.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.X2.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartQuotationType.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.X2.Visible = False
        Me.ucPieChartQuotationType.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartQuotationType.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Y.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartQuotationType.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Y.Visible = True
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Y2.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartQuotationType.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Y2.Visible = False
        Me.ucPieChartQuotationType.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotationType.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Z.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Z.Visible = False
        Me.ucPieChartQuotationType.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotationType.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotationType.Axis.Z2.LineThickness = 1
        Me.ucPieChartQuotationType.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartQuotationType.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotationType.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotationType.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotationType.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartQuotationType.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Z2.Visible = False
        Me.ucPieChartQuotationType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartQuotationType.Border.Color = System.Drawing.Color.White
        Me.ucPieChartQuotationType.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartQuotationType.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartQuotationType.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartQuotationType.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.ucPieChartQuotationType.Effects.Effects.Add(GradientEffect1)
        Me.ucPieChartQuotationType.EmptyChartText = "Data Not Available. "
        Me.ucPieChartQuotationType.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartQuotationType.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartQuotationType.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotationType.Legend.Margins.Bottom = 0
        Me.ucPieChartQuotationType.Legend.Margins.Left = 80
        Me.ucPieChartQuotationType.Legend.Margins.Right = 0
        Me.ucPieChartQuotationType.Legend.Margins.Top = 120
        Me.ucPieChartQuotationType.Legend.SpanPercentage = 50
        Me.ucPieChartQuotationType.Legend.Visible = True
        Me.ucPieChartQuotationType.Location = New System.Drawing.Point(271, 278)
        Me.ucPieChartQuotationType.Name = "ucPieChartQuotationType"
        Me.ucPieChartQuotationType.Size = New System.Drawing.Size(843, 371)
        Me.ucPieChartQuotationType.TabIndex = 717
        Me.ucPieChartQuotationType.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotationType.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartQuotationType.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub8
        '
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.White
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance79.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance79.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance79
        Me.ugbSub8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rectangular2
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.White
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance80.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance80
        Me.ugbSub8.Controls.Add(Me.lblQuotAmount)
        Me.ugbSub8.Controls.Add(Me.lblQuotCount)
        Me.ugbSub8.Controls.Add(Me.lblQuotation)
        Me.ugbSub8.Location = New System.Drawing.Point(518, 41)
        Me.ugbSub8.Name = "ugbSub8"
        Me.ugbSub8.Size = New System.Drawing.Size(190, 173)
        Me.ugbSub8.TabIndex = 765
        Me.ugbSub8.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblQuotAmount
        '
        Me.lblQuotAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblQuotAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotAmount.Location = New System.Drawing.Point(26, 119)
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
        Me.lblQuotCount.Location = New System.Drawing.Point(19, 65)
        Me.lblQuotCount.Name = "lblQuotCount"
        Me.lblQuotCount.Size = New System.Drawing.Size(149, 40)
        Me.lblQuotCount.TabIndex = 39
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
        Me.lblQuotation.Location = New System.Drawing.Point(57, 31)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 38
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.lblPchartEmployees)
        Me.UltraTabPageControl3.Controls.Add(Me.ucPieChartEmployees)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbEmployee)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(120, 26)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1253, 738)
        '
        'lblPchartEmployees
        '
        Me.lblPchartEmployees.AutoSize = True
        Me.lblPchartEmployees.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartEmployees.ContextMenuStrip = Me.cmsFollowUp
        Me.lblPchartEmployees.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartEmployees.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartEmployees.Location = New System.Drawing.Point(903, 122)
        Me.lblPchartEmployees.Name = "lblPchartEmployees"
        Me.lblPchartEmployees.Size = New System.Drawing.Size(75, 14)
        Me.lblPchartEmployees.TabIndex = 765
        Me.lblPchartEmployees.Text = "Employees"
        Me.lblPchartEmployees.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartEmployees
        '
        Me.ucPieChartEmployees.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartEmployees.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartEmployees.Axis.PE = PaintElement2
        Me.ucPieChartEmployees.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartEmployees.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.X.LineThickness = 1
        Me.ucPieChartEmployees.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartEmployees.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.X.Visible = True
        Me.ucPieChartEmployees.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployees.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.X2.LineThickness = 1
        Me.ucPieChartEmployees.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.X2.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.X2.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPieChartEmployees.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.X2.Visible = False
        Me.ucPieChartEmployees.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartEmployees.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Y.LineThickness = 1
        Me.ucPieChartEmployees.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Y.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Y.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartEmployees.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.Y.Visible = True
        Me.ucPieChartEmployees.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployees.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Y2.LineThickness = 1
        Me.ucPieChartEmployees.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPieChartEmployees.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.Y2.Visible = False
        Me.ucPieChartEmployees.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartEmployees.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Z.LineThickness = 1
        Me.ucPieChartEmployees.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.Z.Visible = False
        Me.ucPieChartEmployees.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartEmployees.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartEmployees.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartEmployees.Axis.Z2.LineThickness = 1
        Me.ucPieChartEmployees.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartEmployees.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartEmployees.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartEmployees.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartEmployees.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartEmployees.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartEmployees.Axis.Z2.Visible = False
        Me.ucPieChartEmployees.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartEmployees.Border.Color = System.Drawing.Color.White
        Me.ucPieChartEmployees.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartEmployees.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartEmployees.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartEmployees.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.ucPieChartEmployees.Effects.Effects.Add(GradientEffect2)
        Me.ucPieChartEmployees.EmptyChartText = "Data Not Available. "
        Me.ucPieChartEmployees.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartEmployees.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartEmployees.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartEmployees.Legend.Margins.Bottom = 0
        Me.ucPieChartEmployees.Legend.Margins.Left = 80
        Me.ucPieChartEmployees.Legend.Margins.Right = 0
        Me.ucPieChartEmployees.Legend.Margins.Top = 120
        Me.ucPieChartEmployees.Legend.SpanPercentage = 50
        Me.ucPieChartEmployees.Legend.Visible = True
        Me.ucPieChartEmployees.Location = New System.Drawing.Point(650, 40)
        Me.ucPieChartEmployees.Name = "ucPieChartEmployees"
        Me.ucPieChartEmployees.Size = New System.Drawing.Size(480, 570)
        Me.ucPieChartEmployees.TabIndex = 764
        Me.ucPieChartEmployees.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartEmployees.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartEmployees.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartEmployees.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbEmployee
        '
        Me.ugbEmployee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance73.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance73.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbEmployee.Appearance = Appearance73
        Me.ugbEmployee.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rectangular2
        Appearance74.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance74.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance74.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbEmployee.ContentAreaAppearance = Appearance74
        Me.ugbEmployee.Controls.Add(Me.pnlLine1)
        Me.ugbEmployee.Controls.Add(Me.pnlTitleSub1)
        Me.ugbEmployee.Controls.Add(Me.grdEmployee)
        Me.ugbEmployee.Location = New System.Drawing.Point(60, 40)
        Me.ugbEmployee.Name = "ugbEmployee"
        Me.ugbEmployee.Size = New System.Drawing.Size(480, 570)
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
        Me.pnlLine1.Size = New System.Drawing.Size(477, 1)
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
        Me.pnlTitleSub1.Size = New System.Drawing.Size(476, 51)
        Me.pnlTitleSub1.TabIndex = 759
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblEmployee.ForeColor = System.Drawing.Color.Black
        Me.lblEmployee.Location = New System.Drawing.Point(29, 18)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(75, 17)
        Me.lblEmployee.TabIndex = 0
        Me.lblEmployee.Text = "Employee"
        '
        'grdEmployee
        '
        Me.grdEmployee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdEmployee.DisplayLayout.Appearance = Appearance2
        Me.grdEmployee.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdEmployee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdEmployee.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdEmployee.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Never
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdEmployee.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance27
        Me.grdEmployee.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance25.BackColor2 = System.Drawing.SystemColors.Control
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance25.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdEmployee.DisplayLayout.GroupByBox.PromptAppearance = Appearance25
        Me.grdEmployee.DisplayLayout.MaxColScrollRegions = 1
        Me.grdEmployee.DisplayLayout.MaxRowScrollRegions = 1
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.grdEmployee.DisplayLayout.Override.ActiveCellAppearance = Appearance28
        Me.grdEmployee.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdEmployee.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdEmployee.DisplayLayout.Override.CellAppearance = Appearance13
        Me.grdEmployee.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdEmployee.DisplayLayout.Override.CellPadding = 0
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.grdEmployee.DisplayLayout.Override.GroupByRowAppearance = Appearance14
        Appearance15.TextHAlignAsString = "Left"
        Me.grdEmployee.DisplayLayout.Override.HeaderAppearance = Appearance15
        Me.grdEmployee.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdEmployee.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdEmployee.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdEmployee.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        ScrollBarLook2.ButtonAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.Gainsboro
        ScrollBarLook2.ThumbAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ScrollBarLook2.TrackAppearance = Appearance19
        Me.grdEmployee.DisplayLayout.ScrollBarLook = ScrollBarLook2
        Me.grdEmployee.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdEmployee.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdEmployee.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdEmployee.Location = New System.Drawing.Point(23, 74)
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.Size = New System.Drawing.Size(432, 468)
        Me.grdEmployee.TabIndex = 57
        Me.grdEmployee.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdEmployee.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.lblPchartProducts)
        Me.UltraTabPageControl1.Controls.Add(Me.ucPieChartProducts)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1253, 738)
        '
        'lblPchartProducts
        '
        Me.lblPchartProducts.AutoSize = True
        Me.lblPchartProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartProducts.ContextMenuStrip = Me.cmsEnquiry
        Me.lblPchartProducts.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartProducts.Location = New System.Drawing.Point(600, 100)
        Me.lblPchartProducts.Name = "lblPchartProducts"
        Me.lblPchartProducts.Size = New System.Drawing.Size(62, 14)
        Me.lblPchartProducts.TabIndex = 722
        Me.lblPchartProducts.Text = "Products"
        Me.lblPchartProducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsEnquiry
        '
        Me.cmsEnquiry.BackColor = System.Drawing.Color.White
        Me.cmsEnquiry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRegion, Me.tsmiLeadType, Me.tsmiSource, Me.tsmiPriority, Me.tsmiStage, Me.tsmiClosure, Me.tsmiWon, Me.tsmiLost, Me.tsmiCancel, Me.tsmiLeadZoom})
        Me.cmsEnquiry.Name = "cmsProduct"
        Me.cmsEnquiry.Size = New System.Drawing.Size(133, 224)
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
        'tsmiClosure
        '
        Me.tsmiClosure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiClosure.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiClosure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiClosure.Name = "tsmiClosure"
        Me.tsmiClosure.Size = New System.Drawing.Size(132, 22)
        Me.tsmiClosure.Text = "Closure"
        Me.tsmiClosure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiWon
        '
        Me.tsmiWon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiWon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiWon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiWon.Name = "tsmiWon"
        Me.tsmiWon.Size = New System.Drawing.Size(132, 22)
        Me.tsmiWon.Text = "Won"
        Me.tsmiWon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiLost
        '
        Me.tsmiLost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiLost.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiLost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiLost.Name = "tsmiLost"
        Me.tsmiLost.Size = New System.Drawing.Size(132, 22)
        Me.tsmiLost.Text = "Lost"
        Me.tsmiLost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCancel
        '
        Me.tsmiCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiCancel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCancel.Name = "tsmiCancel"
        Me.tsmiCancel.Size = New System.Drawing.Size(132, 22)
        Me.tsmiCancel.Text = "Cancel"
        Me.tsmiCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'ucPieChartProducts
        '
        Me.ucPieChartProducts.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartProducts.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartProducts.Axis.PE = PaintElement3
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
        Me.ucPieChartProducts.Axis.X.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X.Visible = True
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
        Me.ucPieChartProducts.Axis.X2.TickmarkInterval = 0.5R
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
        Me.ucPieChartProducts.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPieChartProducts.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y.Visible = True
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
        Me.ucPieChartProducts.Axis.Y2.TickmarkInterval = 0.5R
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
        Me.ucPieChartProducts.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartProducts.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.ucPieChartProducts.Effects.Effects.Add(GradientEffect4)
        Me.ucPieChartProducts.EmptyChartText = "Data Not Available. "
        Me.ucPieChartProducts.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Legend.Margins.Bottom = 0
        Me.ucPieChartProducts.Legend.Margins.Left = 50
        Me.ucPieChartProducts.Legend.Margins.Right = 0
        Me.ucPieChartProducts.Legend.Margins.Top = 110
        Me.ucPieChartProducts.Legend.SpanPercentage = 50
        Me.ucPieChartProducts.Legend.Visible = True
        Me.ucPieChartProducts.Location = New System.Drawing.Point(250, 120)
        Me.ucPieChartProducts.Name = "ucPieChartProducts"
        Me.ucPieChartProducts.Size = New System.Drawing.Size(950, 440)
        Me.ucPieChartProducts.TabIndex = 721
        Me.ucPieChartProducts.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.AutoScroll = True
        Me.UltraTabPageControl5.Controls.Add(Me.lblpcCustomers)
        Me.UltraTabPageControl5.Controls.Add(Me.ucPcCustomers)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1253, 738)
        '
        'lblpcCustomers
        '
        Me.lblpcCustomers.AutoSize = True
        Me.lblpcCustomers.BackColor = System.Drawing.Color.Transparent
        Me.lblpcCustomers.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblpcCustomers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblpcCustomers.Location = New System.Drawing.Point(600, 100)
        Me.lblpcCustomers.Name = "lblpcCustomers"
        Me.lblpcCustomers.Size = New System.Drawing.Size(75, 14)
        Me.lblpcCustomers.TabIndex = 784
        Me.lblpcCustomers.Text = "Customers"
        Me.lblpcCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPcCustomers
        '
        Me.ucPcCustomers.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPcCustomers.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPcCustomers.Axis.PE = PaintElement4
        Me.ucPcCustomers.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcCustomers.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.X.LineThickness = 1
        Me.ucPcCustomers.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.X.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.X.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.X.TickmarkInterval = 0.5R
        Me.ucPcCustomers.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.X.Visible = True
        Me.ucPcCustomers.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPcCustomers.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.X2.LineThickness = 1
        Me.ucPcCustomers.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.X2.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.X2.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.X2.TickmarkInterval = 0.5R
        Me.ucPcCustomers.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.X2.Visible = False
        Me.ucPcCustomers.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPcCustomers.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Y.LineThickness = 1
        Me.ucPcCustomers.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Y.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Y.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.Y.TickmarkInterval = 0.5R
        Me.ucPcCustomers.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.Y.Visible = True
        Me.ucPcCustomers.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPcCustomers.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Y2.LineThickness = 1
        Me.ucPcCustomers.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucPcCustomers.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.Y2.Visible = False
        Me.ucPcCustomers.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPcCustomers.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Z.LineThickness = 1
        Me.ucPcCustomers.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Z.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Z.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.Z.Visible = False
        Me.ucPcCustomers.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPcCustomers.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPcCustomers.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPcCustomers.Axis.Z2.LineThickness = 1
        Me.ucPcCustomers.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPcCustomers.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcCustomers.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcCustomers.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcCustomers.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPcCustomers.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcCustomers.Axis.Z2.Visible = False
        Me.ucPcCustomers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPcCustomers.Border.Color = System.Drawing.Color.White
        Me.ucPcCustomers.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPcCustomers.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPcCustomers.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPcCustomers.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomSkin
        Me.ucPcCustomers.Effects.Effects.Add(GradientEffect5)
        Me.ucPcCustomers.EmptyChartText = "Data Not Available. "
        Me.ucPcCustomers.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPcCustomers.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPcCustomers.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcCustomers.Legend.Margins.Bottom = 0
        Me.ucPcCustomers.Legend.Margins.Left = 80
        Me.ucPcCustomers.Legend.Margins.Right = 0
        Me.ucPcCustomers.Legend.Margins.Top = 90
        Me.ucPcCustomers.Legend.SpanPercentage = 50
        Me.ucPcCustomers.Legend.Visible = True
        Me.ucPcCustomers.Location = New System.Drawing.Point(250, 120)
        Me.ucPcCustomers.Name = "ucPcCustomers"
        Me.ucPcCustomers.Size = New System.Drawing.Size(950, 440)
        Me.ucPcCustomers.TabIndex = 783
        Me.ucPcCustomers.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcCustomers.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPcCustomers.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPcCustomers.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.Controls.Add(Me.chtOverview)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1253, 738)
        '
        'chtOverview
        '
        Me.chtOverview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtOverview.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement5.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement5.Fill = System.Drawing.Color.White
        PaintElement5.Stroke = System.Drawing.Color.White
        Me.chtOverview.Axis.PE = PaintElement5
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
        Me.chtOverview.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.Axis.Y.TickmarkInterval = 50.0R
        Me.chtOverview.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Automatic
        Me.chtOverview.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y.Visible = True
        Me.chtOverview.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chtOverview.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.Axis.Y2.TickmarkInterval = 50.0R
        Me.chtOverview.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chtOverview.Axis.Y2.Visible = False
        Me.chtOverview.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chtOverview.Axis.Z.Labels.ItemFormatString = ""
        Me.chtOverview.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chtOverview.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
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
        Me.chtOverview.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.Office2007Style
        Me.chtOverview.ColorModel.Skin.ApplyRowWise = False
        PaintElement6.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement6.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement7.StrokeWidth = 0
        PaintElement7.Texture = Infragistics.UltraChart.Shared.Styles.TexturePresets.Rounded
        Me.chtOverview.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement6, PaintElement7})
        Me.chtOverview.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.chtOverview.Legend.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.chtOverview.Legend.BorderThickness = 0
        Me.chtOverview.Legend.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtOverview.Legend.FontColor = System.Drawing.Color.DarkGray
        Me.chtOverview.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        Me.chtOverview.Legend.Margins.Left = 600
        Me.chtOverview.Legend.Margins.Top = 10
        Me.chtOverview.Legend.SpanPercentage = 10
        Me.chtOverview.Legend.Visible = True
        Me.chtOverview.Location = New System.Drawing.Point(35, 63)
        Me.chtOverview.Name = "chtOverview"
        Me.chtOverview.Size = New System.Drawing.Size(1160, 560)
        Me.chtOverview.TabIndex = 765
        Me.chtOverview.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseMove
        Me.chtOverview.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtOverview.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'utcTeamDashboard
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BorderColor = System.Drawing.Color.Transparent
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.Name = "Montserrat"
        Appearance20.FontData.SizeInPoints = 11.0!
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.utcTeamDashboard.ActiveTabAppearance = Appearance20
        Me.utcTeamDashboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance21.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance21.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance21.FontData.Name = "Verdana"
        Appearance21.FontData.SizeInPoints = 11.0!
        Appearance21.ForeColor = System.Drawing.Color.White
        Me.utcTeamDashboard.Appearance = Appearance21
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.utcTeamDashboard.ClientAreaAppearance = Appearance9
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl1)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl2)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl3)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl4)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl5)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.utcTeamDashboard.HotTrackAppearance = Appearance10
        Me.utcTeamDashboard.Location = New System.Drawing.Point(0, 75)
        Me.utcTeamDashboard.Name = "utcTeamDashboard"
        Me.utcTeamDashboard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeamDashboard.Size = New System.Drawing.Size(1374, 765)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance11.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Me.utcTeamDashboard.TabHeaderAreaAppearance = Appearance11
        Me.utcTeamDashboard.TabIndex = 734
        Me.utcTeamDashboard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.utcTeamDashboard.TabPadding = New System.Drawing.Size(10, 10)
        Me.utcTeamDashboard.TabPageMargins.Top = 25
        UltraTab10.Key = "tbQuotations"
        UltraTab10.TabPage = Me.UltraTabPageControl2
        UltraTab10.Text = "Quotations"
        UltraTab8.Key = "tbEmployees"
        UltraTab8.TabPage = Me.UltraTabPageControl3
        UltraTab8.Text = "Employees"
        UltraTab11.Key = "tbProducts"
        UltraTab11.TabPage = Me.UltraTabPageControl1
        UltraTab11.Text = "Products"
        UltraTab4.Key = "tsbCutomers"
        UltraTab4.TabPage = Me.UltraTabPageControl5
        UltraTab4.Text = "Customers"
        UltraTab12.Key = "tbOverview"
        UltraTab12.TabPage = Me.UltraTabPageControl4
        UltraTab12.Text = "Overview"
        Me.utcTeamDashboard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab10, UltraTab8, UltraTab11, UltraTab4, UltraTab12})
        Me.utcTeamDashboard.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.utcTeamDashboard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1253, 738)
        '
        'picMyDash
        '
        Me.picMyDash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMyDash.Image = My.Resources.Resources.D2018_Org
        Me.picMyDash.Location = New System.Drawing.Point(27, 13)
        Me.picMyDash.Name = "picMyDash"
        Me.picMyDash.Size = New System.Drawing.Size(40, 40)
        Me.picMyDash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyDash.TabIndex = 733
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
        Me.btnDashExit.Location = New System.Drawing.Point(1321, 18)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 731
        Me.btnDashExit.Text = "r"
        Me.ttDash_Org.SetToolTip(Me.btnDashExit, "Close (Esc)")
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lbltitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbltitle.Location = New System.Drawing.Point(87, 14)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(397, 38)
        Me.lbltitle.TabIndex = 729
        Me.lbltitle.Text = "Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.Gray
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(983, 15)
        Me.lblCurrMonth.Name = "lblCurrMonth"
        Me.lblCurrMonth.Size = New System.Drawing.Size(218, 36)
        Me.lblCurrMonth.TabIndex = 730
        Me.lblCurrMonth.Text = "Dec 2017"
        Me.lblCurrMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImage = My.Resources.Resources.D2018_refresh
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Location = New System.Drawing.Point(1225, 18)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(30, 30)
        Me.picRefresh.TabIndex = 732
        Me.picRefresh.TabStop = False
        '
        'lblTitleTab
        '
        Me.lblTitleTab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitleTab.BackColor = System.Drawing.Color.White
        Me.lblTitleTab.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleTab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblTitleTab.Location = New System.Drawing.Point(874, 79)
        Me.lblTitleTab.Name = "lblTitleTab"
        Me.lblTitleTab.Size = New System.Drawing.Size(458, 32)
        Me.lblTitleTab.TabIndex = 735
        Me.lblTitleTab.Text = "Conversions"
        Me.lblTitleTab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDash_Org_Pro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1374, 881)
        Me.Controls.Add(Me.utcTeamDashboard)
        Me.Controls.Add(Me.picMyDash)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.btnDashExit)
        Me.Controls.Add(Me.lblCurrMonth)
        Me.Controls.Add(Me.picRefresh)
        Me.Controls.Add(Me.lblTitleTab)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "frmDash_Org_Pro"
        Me.ShowInTaskbar = False
        Me.Text = "Organization Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.cmsFollowUp.ResumeLayout(False)
        CType(Me.ucPieChartQuotationType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.ucPieChartEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbEmployee.ResumeLayout(False)
        Me.pnlTitleSub1.ResumeLayout(False)
        Me.pnlTitleSub1.PerformLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.cmsEnquiry.ResumeLayout(False)
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.ucPcCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeamDashboard.ResumeLayout(False)
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
