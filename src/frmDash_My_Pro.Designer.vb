Partial Class frmDash_My_Pro
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect10 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect8 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect9 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement5 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PaintElement6 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblQuotationType = New System.Windows.Forms.Label
        Me.ucPieChartQuotationType = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ugbSub7 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblQuotAmount = New System.Windows.Forms.Label
        Me.lblQuotCount = New System.Windows.Forms.Label
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ucPieChartProducts = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblPchartProducts = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblCancelLeads = New System.Windows.Forms.Label
        Me.lblCancel = New System.Windows.Forms.Label
        Me.lblCancelAmount = New System.Windows.Forms.Label
        Me.lblpcClosure = New System.Windows.Forms.Label
        Me.ucPcClosure = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ugbSub4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblLostLeads = New System.Windows.Forms.Label
        Me.lblLostAmount = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.ugbSub3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblWonLeads = New System.Windows.Forms.Label
        Me.lblWonAmount = New System.Windows.Forms.Label
        Me.lblWon = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chtOverview = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lbltitle = New System.Windows.Forms.Label
        Me.lblCurrMonth = New System.Windows.Forms.Label
        Me.btnDashExit = New System.Windows.Forms.Button
        Me.ttDash_My = New System.Windows.Forms.ToolTip(Me.components)
        Me.picMyDash = New System.Windows.Forms.PictureBox
        Me.picRefresh = New System.Windows.Forms.PictureBox
        Me.cmsFollowUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiFollowUp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiFupZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLost = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.tsmiLeadZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiClosure = New System.Windows.Forms.ToolStripMenuItem
        Me.utcTeamDashboard = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.cmsEnquiry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiRegion = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeadType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSource = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPriority = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStage = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTitleTab = New System.Windows.Forms.Label
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ucPieChartQuotationType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub7.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub4.SuspendLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFollowUp.SuspendLayout()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeamDashboard.SuspendLayout()
        Me.cmsEnquiry.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.lblQuotationType)
        Me.UltraTabPageControl2.Controls.Add(Me.ucPieChartQuotationType)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub7)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1253, 749)
        '
        'lblQuotationType
        '
        Me.lblQuotationType.AutoSize = True
        Me.lblQuotationType.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotationType.ContextMenuStrip = Me.cmsFollowUp
        Me.lblQuotationType.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblQuotationType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotationType.Location = New System.Drawing.Point(594, 246)
        Me.lblQuotationType.Name = "lblQuotationType"
        Me.lblQuotationType.Size = New System.Drawing.Size(103, 14)
        Me.lblQuotationType.TabIndex = 721
        Me.lblQuotationType.Text = "Quotation Type"
        Me.lblQuotationType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartQuotationType
        '
        Me.ucPieChartQuotationType.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartQuotationType.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartQuotationType.Axis.PE = PaintElement2
        Me.ucPieChartQuotationType.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotationType.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.Axis.X.TickmarkInterval = 0.5
        Me.ucPieChartQuotationType.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.X.Visible = True
        Me.ucPieChartQuotationType.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotationType.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.Axis.X2.TickmarkInterval = 0.5
        Me.ucPieChartQuotationType.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.X2.Visible = False
        Me.ucPieChartQuotationType.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucPieChartQuotationType.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.Axis.Y.TickmarkInterval = 0.5
        Me.ucPieChartQuotationType.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Y.Visible = True
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPieChartQuotationType.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotationType.Axis.Y2.Visible = False
        Me.ucPieChartQuotationType.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotationType.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotationType.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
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
        Me.ucPieChartQuotationType.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucPieChartQuotationType.Effects.Effects.Add(GradientEffect10)
        Me.ucPieChartQuotationType.EmptyChartText = "Data Not Available. "
        Me.ucPieChartQuotationType.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartQuotationType.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartQuotationType.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotationType.Legend.Margins.Bottom = 0
        Me.ucPieChartQuotationType.Legend.Margins.Left = 50
        Me.ucPieChartQuotationType.Legend.Margins.Right = 0
        Me.ucPieChartQuotationType.Legend.Margins.Top = 90
        Me.ucPieChartQuotationType.Legend.SpanPercentage = 50
        Me.ucPieChartQuotationType.Legend.Visible = True
        Me.ucPieChartQuotationType.Location = New System.Drawing.Point(271, 278)
        Me.ucPieChartQuotationType.Name = "ucPieChartQuotationType"
        Me.ucPieChartQuotationType.Size = New System.Drawing.Size(843, 371)
        Me.ucPieChartQuotationType.TabIndex = 726
        Me.ucPieChartQuotationType.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotationType.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartQuotationType.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotationType.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub7
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub7.Appearance = Appearance7
        Me.ugbSub7.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.White
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance20.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub7.ContentAreaAppearance = Appearance20
        Me.ugbSub7.Controls.Add(Me.lblQuotAmount)
        Me.ugbSub7.Controls.Add(Me.lblQuotCount)
        Me.ugbSub7.Controls.Add(Me.lblQuotation)
        Me.ugbSub7.Location = New System.Drawing.Point(522, 41)
        Me.ugbSub7.Name = "ugbSub7"
        Me.ugbSub7.Size = New System.Drawing.Size(190, 170)
        Me.ugbSub7.TabIndex = 763
        Me.ugbSub7.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'lblQuotAmount
        '
        Me.lblQuotAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblQuotAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQuotAmount.Location = New System.Drawing.Point(29, 114)
        Me.lblQuotAmount.Name = "lblQuotAmount"
        Me.lblQuotAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblQuotAmount.TabIndex = 41
        Me.lblQuotAmount.Text = "Amount"
        Me.lblQuotAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotCount
        '
        Me.lblQuotCount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotCount.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblQuotCount.ForeColor = System.Drawing.Color.Black
        Me.lblQuotCount.Location = New System.Drawing.Point(25, 59)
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
        Me.lblQuotation.Location = New System.Drawing.Point(58, 28)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 18
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.ucPieChartProducts)
        Me.UltraTabPageControl1.Controls.Add(Me.lblPchartProducts)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1253, 749)
        '
        'ucPieChartProducts
        '
        Me.ucPieChartProducts.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPieChartProducts.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartProducts.Axis.PE = PaintElement1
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
        Me.ucPieChartProducts.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X.MajorGridLines.Visible = True
        Me.ucPieChartProducts.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartProducts.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartProducts.Axis.X.MinorGridLines.Visible = False
        Me.ucPieChartProducts.Axis.X.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X.Visible = True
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
        Me.ucPieChartProducts.Axis.Y.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.Y.Visible = True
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
        Me.ucPieChartProducts.Axis.Y2.TickmarkInterval = 0.5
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
        Me.ucPieChartProducts.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucPieChartProducts.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartProducts.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucPieChartProducts.Effects.Effects.Add(GradientEffect8)
        Me.ucPieChartProducts.EmptyChartText = "Data Not Available. "
        Me.ucPieChartProducts.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartProducts.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Legend.Margins.Bottom = 0
        Me.ucPieChartProducts.Legend.Margins.Left = 60
        Me.ucPieChartProducts.Legend.Margins.Right = 0
        Me.ucPieChartProducts.Legend.Margins.Top = 100
        Me.ucPieChartProducts.Legend.SpanPercentage = 50
        Me.ucPieChartProducts.Legend.Visible = True
        Me.ucPieChartProducts.Location = New System.Drawing.Point(250, 140)
        Me.ucPieChartProducts.Name = "ucPieChartProducts"
        Me.ucPieChartProducts.Size = New System.Drawing.Size(900, 450)
        Me.ucPieChartProducts.TabIndex = 727
        Me.ucPieChartProducts.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartProducts.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartProducts.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartProducts.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'lblPchartProducts
        '
        Me.lblPchartProducts.AutoSize = True
        Me.lblPchartProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartProducts.ContextMenuStrip = Me.cmsEnquiry
        Me.lblPchartProducts.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartProducts.Location = New System.Drawing.Point(600, 60)
        Me.lblPchartProducts.Name = "lblPchartProducts"
        Me.lblPchartProducts.Size = New System.Drawing.Size(62, 14)
        Me.lblPchartProducts.TabIndex = 726
        Me.lblPchartProducts.Text = "Products"
        Me.lblPchartProducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub8)
        Me.UltraTabPageControl3.Controls.Add(Me.lblpcClosure)
        Me.UltraTabPageControl3.Controls.Add(Me.ucPcClosure)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub4)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbSub3)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1253, 749)
        '
        'ugbSub8
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance8.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance8
        Me.ugbSub8.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance9
        Me.ugbSub8.Controls.Add(Me.lblCancelLeads)
        Me.ugbSub8.Controls.Add(Me.lblCancel)
        Me.ugbSub8.Controls.Add(Me.lblCancelAmount)
        Me.ugbSub8.Location = New System.Drawing.Point(756, 41)
        Me.ugbSub8.Name = "ugbSub8"
        Me.ugbSub8.Size = New System.Drawing.Size(190, 151)
        Me.ugbSub8.TabIndex = 779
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
        'lblpcClosure
        '
        Me.lblpcClosure.AutoSize = True
        Me.lblpcClosure.BackColor = System.Drawing.Color.Transparent
        Me.lblpcClosure.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblpcClosure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblpcClosure.Location = New System.Drawing.Point(594, 246)
        Me.lblpcClosure.Name = "lblpcClosure"
        Me.lblpcClosure.Size = New System.Drawing.Size(55, 14)
        Me.lblpcClosure.TabIndex = 780
        Me.lblpcClosure.Text = "Closure"
        Me.lblpcClosure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPcClosure
        '
        Me.ucPcClosure.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucPcClosure.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPcClosure.Axis.PE = PaintElement3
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
        Me.ucPcClosure.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.X.Visible = True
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
        Me.ucPcClosure.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.X2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.X2.TickmarkInterval = 0.5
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
        Me.ucPcClosure.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y.TickmarkInterval = 0.5
        Me.ucPcClosure.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPcClosure.Axis.Y.Visible = True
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
        Me.ucPcClosure.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPcClosure.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPcClosure.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPcClosure.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPcClosure.Axis.Y2.TickmarkInterval = 0.5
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
        Me.ucPcClosure.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucPcClosure.Effects.Effects.Add(GradientEffect9)
        Me.ucPcClosure.EmptyChartText = "Data Not Available. "
        Me.ucPcClosure.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPcClosure.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Legend.Margins.Bottom = 0
        Me.ucPcClosure.Legend.Margins.Left = 80
        Me.ucPcClosure.Legend.Margins.Right = 0
        Me.ucPcClosure.Legend.Margins.Top = 90
        Me.ucPcClosure.Legend.SpanPercentage = 50
        Me.ucPcClosure.Legend.Visible = True
        Me.ucPcClosure.Location = New System.Drawing.Point(271, 278)
        Me.ucPcClosure.Name = "ucPcClosure"
        Me.ucPcClosure.Size = New System.Drawing.Size(843, 371)
        Me.ucPcClosure.TabIndex = 781
        Me.ucPcClosure.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPcClosure.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPcClosure.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPcClosure.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub4
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub4.Appearance = Appearance10
        Me.ugbSub4.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub4.ContentAreaAppearance = Appearance11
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
        Me.lblLostLeads.Location = New System.Drawing.Point(22, 49)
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
        Me.lblLostAmount.Location = New System.Drawing.Point(31, 104)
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
        Me.lblLost.Location = New System.Drawing.Point(78, 18)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(36, 16)
        Me.lblLost.TabIndex = 9
        Me.lblLost.Text = "Lost"
        Me.lblLost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ugbSub3
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance16.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub3.Appearance = Appearance16
        Me.ugbSub3.BorderStyle = CType(12, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance17.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub3.ContentAreaAppearance = Appearance17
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
        Me.lblWonLeads.Location = New System.Drawing.Point(22, 49)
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
        Me.lblWonAmount.Location = New System.Drawing.Point(32, 104)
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
        Me.lblWon.Location = New System.Drawing.Point(78, 18)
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
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(120, 16)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1253, 749)
        '
        'chtOverview
        '
        Me.chtOverview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chtOverview.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.White
        PaintElement4.Stroke = System.Drawing.Color.White
        Me.chtOverview.Axis.PE = PaintElement4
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
        Me.chtOverview.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y.MajorGridLines.Visible = False
        Me.chtOverview.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y.RangeMin = 10
        Me.chtOverview.Axis.Y.TickmarkInterval = 40
        Me.chtOverview.Axis.Y.TickmarkIntervalType = Infragistics.UltraChart.Shared.Styles.AxisIntervalType.Days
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
        Me.chtOverview.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y2.MajorGridLines.Visible = True
        Me.chtOverview.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chtOverview.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chtOverview.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chtOverview.Axis.Y2.MinorGridLines.Visible = False
        Me.chtOverview.Axis.Y2.TickmarkInterval = 40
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
        PaintElement5.Fill = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement5.Stroke = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(126, Byte), Integer))
        PaintElement6.StrokeWidth = 0
        PaintElement6.Texture = Infragistics.UltraChart.Shared.Styles.TexturePresets.DottedGrid1
        Me.chtOverview.ColorModel.Skin.PEs.AddRange(New Infragistics.UltraChart.Resources.Appearance.PaintElement() {PaintElement5, PaintElement6})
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
        Me.chtOverview.Size = New System.Drawing.Size(1163, 588)
        Me.chtOverview.TabIndex = 766
        Me.chtOverview.Tooltips.Display = Infragistics.UltraChart.Shared.Styles.TooltipDisplay.MouseMove
        Me.chtOverview.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chtOverview.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.Silver
        Me.lbltitle.Location = New System.Drawing.Point(90, 15)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(399, 38)
        Me.lbltitle.TabIndex = 728
        Me.lbltitle.Text = "Dashboard"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrMonth
        '
        Me.lblCurrMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrMonth.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrMonth.ForeColor = System.Drawing.Color.Silver
        Me.lblCurrMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrMonth.Location = New System.Drawing.Point(990, 11)
        Me.lblCurrMonth.Name = "lblCurrMonth"
        Me.lblCurrMonth.Size = New System.Drawing.Size(218, 36)
        Me.lblCurrMonth.TabIndex = 729
        Me.lblCurrMonth.Text = "Dec 2017"
        Me.lblCurrMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.btnDashExit.Location = New System.Drawing.Point(1315, 14)
        Me.btnDashExit.Name = "btnDashExit"
        Me.btnDashExit.Size = New System.Drawing.Size(30, 30)
        Me.btnDashExit.TabIndex = 730
        Me.btnDashExit.Text = "r"
        Me.ttDash_My.SetToolTip(Me.btnDashExit, "Close (Esc)")
        Me.btnDashExit.UseVisualStyleBackColor = False
        '
        'picMyDash
        '
        Me.picMyDash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMyDash.Image = My.Resources.Resources.D2018_My
        Me.picMyDash.Location = New System.Drawing.Point(37, 16)
        Me.picMyDash.Name = "picMyDash"
        Me.picMyDash.Size = New System.Drawing.Size(34, 33)
        Me.picMyDash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMyDash.TabIndex = 731
        Me.picMyDash.TabStop = False
        Me.ttDash_My.SetToolTip(Me.picMyDash, "My")
        '
        'picRefresh
        '
        Me.picRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picRefresh.Image = My.Resources.Resources.D2018_refresh
        Me.picRefresh.Location = New System.Drawing.Point(1255, 14)
        Me.picRefresh.Name = "picRefresh"
        Me.picRefresh.Size = New System.Drawing.Size(30, 30)
        Me.picRefresh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRefresh.TabIndex = 732
        Me.picRefresh.TabStop = False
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
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1253, 749)
        '
        'tsmiLeadZoom
        '
        Me.tsmiLeadZoom.Name = "tsmiLeadZoom"
        Me.tsmiLeadZoom.Size = New System.Drawing.Size(132, 22)
        Me.tsmiLeadZoom.Text = "Zoom"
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
        'utcTeamDashboard
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BorderColor = System.Drawing.Color.Transparent
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Montserrat"
        Appearance19.FontData.SizeInPoints = 11.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.utcTeamDashboard.ActiveTabAppearance = Appearance19
        Me.utcTeamDashboard.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance2.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance2.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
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
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl4)
        Me.utcTeamDashboard.Controls.Add(Me.UltraTabPageControl3)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance18.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance18.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.utcTeamDashboard.HotTrackAppearance = Appearance18
        Me.utcTeamDashboard.Location = New System.Drawing.Point(0, 72)
        Me.utcTeamDashboard.Name = "utcTeamDashboard"
        Me.utcTeamDashboard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcTeamDashboard.Size = New System.Drawing.Size(1374, 766)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance1.BorderAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.utcTeamDashboard.TabHeaderAreaAppearance = Appearance1
        Me.utcTeamDashboard.TabIndex = 733
        Me.utcTeamDashboard.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.utcTeamDashboard.TabPadding = New System.Drawing.Size(10, 10)
        Me.utcTeamDashboard.TabPageMargins.Top = 15
        UltraTab1.Key = "tbQuotations"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Quotations"
        UltraTab2.Key = "tbProducts"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Products"
        UltraTab3.Key = "tbClosure"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Closure"
        UltraTab4.Key = "tbOverview"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Overview"
        Me.utcTeamDashboard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.utcTeamDashboard.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.utcTeamDashboard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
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
        'lblTitleTab
        '
        Me.lblTitleTab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitleTab.BackColor = System.Drawing.Color.White
        Me.lblTitleTab.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleTab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblTitleTab.Location = New System.Drawing.Point(844, 78)
        Me.lblTitleTab.Name = "lblTitleTab"
        Me.lblTitleTab.Size = New System.Drawing.Size(458, 32)
        Me.lblTitleTab.TabIndex = 734
        Me.lblTitleTab.Text = "Conversions"
        Me.lblTitleTab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDash_My_Pro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1374, 881)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.lblCurrMonth)
        Me.Controls.Add(Me.btnDashExit)
        Me.Controls.Add(Me.picMyDash)
        Me.Controls.Add(Me.picRefresh)
        Me.Controls.Add(Me.utcTeamDashboard)
        Me.Controls.Add(Me.lblTitleTab)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ForeColor = System.Drawing.Color.White
        Me.KeyPreview = True
        Me.Name = "frmDash_My_Pro"
        Me.ShowInTaskbar = False
        Me.Text = "My Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.ucPieChartQuotationType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub7.ResumeLayout(False)
        Me.ugbSub7.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub4.ResumeLayout(False)
        Me.ugbSub4.PerformLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub3.ResumeLayout(False)
        Me.ugbSub3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFollowUp.ResumeLayout(False)
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeamDashboard.ResumeLayout(False)
        Me.cmsEnquiry.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
