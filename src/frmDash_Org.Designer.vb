Partial Class frmDash_Org
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement12 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim DoughnutChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement13 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDiscountAmount = New System.Windows.Forms.Label
        Me.lblDiscount = New System.Windows.Forms.Label
        Me.lblPchartQuotation = New System.Windows.Forms.Label
        Me.cmsQuotation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiQuotationType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBrand = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.ucPieChartQuotation = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ugbSub8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblQuotAmount = New System.Windows.Forms.Label
        Me.lblQuotCount = New System.Windows.Forms.Label
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblProducts = New System.Windows.Forms.Label
        Me.ucPieChartProducts = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblPchartEmployee = New System.Windows.Forms.Label
        Me.ucPieChartEmployee = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ugbEmployee = New Infragistics.Win.Misc.UltraGroupBox
        Me.pnlLine1 = New System.Windows.Forms.Panel
        Me.pnlTitleSub1 = New System.Windows.Forms.Panel
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.grdEmployee = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ugbTeams = New Infragistics.Win.Misc.UltraGroupBox
        Me.grdTeams = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblTeams = New System.Windows.Forms.Label
        Me.lblPchartTeams = New System.Windows.Forms.Label
        Me.ucPieChartTeams = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ucPcClosure = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblPchartClosure = New System.Windows.Forms.Label
        Me.cmsClosure = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiClosure = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiWon = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLost = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiClosureZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblCancelLeads = New System.Windows.Forms.Label
        Me.lblCancel = New System.Windows.Forms.Label
        Me.lblCancelAmount = New System.Windows.Forms.Label
        Me.ugbSub4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblLostAmount = New System.Windows.Forms.Label
        Me.lblLostLeads = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.ugbSub3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblWonLeads = New System.Windows.Forms.Label
        Me.lblWon = New System.Windows.Forms.Label
        Me.lblWonAmount = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chtOverview = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lblOverviewChart = New System.Windows.Forms.Label
        Me.cmsOverview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMontlhy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDaily = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsEnquiry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiProducts = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRegion = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeadType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSource = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPriority = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStage = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLeadZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.picMyDash = New System.Windows.Forms.PictureBox
        Me.btnDashExit = New System.Windows.Forms.Button
        Me.picRefresh = New System.Windows.Forms.PictureBox
        Me.lblCurrMonth = New System.Windows.Forms.Label
        Me.lbltitle = New System.Windows.Forms.Label
        Me.ttDash_Org = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcTeamDashboard = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.grdTopPerformerTeam = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlTitleSub2 = New System.Windows.Forms.Panel
        Me.lblTopPerformerTeam = New System.Windows.Forms.Label
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.cmsQuotation.SuspendLayout()
        CType(Me.ucPieChartQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub8.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ucPieChartEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbEmployee.SuspendLayout()
        Me.pnlTitleSub1.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ugbTeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbTeams.SuspendLayout()
        CType(Me.grdTeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ucPieChartTeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsClosure.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub4.SuspendLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbSub3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsOverview.SuspendLayout()
        Me.cmsEnquiry.SuspendLayout()
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcTeamDashboard.SuspendLayout()
        CType(Me.grdTopPerformerTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitleSub2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblPchartQuotation)
        Me.UltraTabPageControl2.Controls.Add(Me.ucPieChartQuotation)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbSub8)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(120, 1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1231, 670)
        '
        'UltraGroupBox3
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.UltraGroupBox3.Appearance = Appearance16
        Me.UltraGroupBox3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance17
        Me.UltraGroupBox3.Controls.Add(Me.lblTaxAmount)
        Me.UltraGroupBox3.Controls.Add(Me.lblTax)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(780, 41)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(190, 173)
        Me.UltraGroupBox3.TabIndex = 767
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblTaxAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTaxAmount.Location = New System.Drawing.Point(26, 109)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblTaxAmount.TabIndex = 47
        Me.lblTaxAmount.Text = "0"
        Me.lblTaxAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblTax.ForeColor = System.Drawing.Color.Black
        Me.lblTax.Location = New System.Drawing.Point(79, 47)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(30, 16)
        Me.lblTax.TabIndex = 38
        Me.lblTax.Text = "Tax"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraGroupBox1
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.UltraGroupBox1.Appearance = Appearance18
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance19
        Me.UltraGroupBox1.Controls.Add(Me.lblDiscountAmount)
        Me.UltraGroupBox1.Controls.Add(Me.lblDiscount)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(480, 41)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(190, 173)
        Me.UltraGroupBox1.TabIndex = 766
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblDiscountAmount
        '
        Me.lblDiscountAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountAmount.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblDiscountAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDiscountAmount.Location = New System.Drawing.Point(26, 109)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.Size = New System.Drawing.Size(135, 33)
        Me.lblDiscountAmount.TabIndex = 47
        Me.lblDiscountAmount.Text = "0"
        Me.lblDiscountAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = True
        Me.lblDiscount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscount.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.lblDiscount.ForeColor = System.Drawing.Color.Black
        Me.lblDiscount.Location = New System.Drawing.Point(61, 47)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(65, 16)
        Me.lblDiscount.TabIndex = 38
        Me.lblDiscount.Text = "Discount"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPchartQuotation
        '
        Me.lblPchartQuotation.AutoSize = True
        Me.lblPchartQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblPchartQuotation.ContextMenuStrip = Me.cmsQuotation
        Me.lblPchartQuotation.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblPchartQuotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPchartQuotation.Location = New System.Drawing.Point(601, 257)
        Me.lblPchartQuotation.Name = "lblPchartQuotation"
        Me.lblPchartQuotation.Size = New System.Drawing.Size(119, 14)
        Me.lblPchartQuotation.TabIndex = 715
        Me.lblPchartQuotation.Text = "Quotation Type ..."
        Me.lblPchartQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsQuotation
        '
        Me.cmsQuotation.BackColor = System.Drawing.Color.White
        Me.cmsQuotation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiQuotationType, Me.tsmiBrand, Me.tsmiCustomer, Me.tsmiZoom})
        Me.cmsQuotation.Name = "cmsProduct"
        Me.cmsQuotation.Size = New System.Drawing.Size(162, 114)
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
        'tsmiProduct
        '
        Me.tsmiProduct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmiProduct.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmiProduct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiProduct.Name = "tsmiProduct"
        Me.tsmiProduct.Size = New System.Drawing.Size(161, 22)
        Me.tsmiProduct.Text = "Product"
        Me.tsmiProduct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiBrand
        '
        Me.tsmiBrand.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiBrand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiBrand.Name = "tsmiBrand"
        Me.tsmiBrand.Size = New System.Drawing.Size(161, 22)
        Me.tsmiBrand.Text = "Brand"
        Me.tsmiBrand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiCustomer
        '
        Me.tsmiCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiCustomer.Name = "tsmiCustomer"
        Me.tsmiCustomer.Size = New System.Drawing.Size(161, 22)
        Me.tsmiCustomer.Text = "Customer"
        Me.tsmiCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmiZoom
        '
        Me.tsmiZoom.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.tsmiZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.tsmiZoom.Name = "tsmiZoom"
        Me.tsmiZoom.Size = New System.Drawing.Size(161, 22)
        Me.tsmiZoom.Text = "Zoom"
        '
        'ucPieChartQuotation
        '
        Me.ucPieChartQuotation.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartQuotation.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement12.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement12.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartQuotation.Axis.PE = PaintElement12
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
        Me.ucPieChartQuotation.Axis.X.TickmarkInterval = 0.5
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
        Me.ucPieChartQuotation.Axis.X2.TickmarkInterval = 0.5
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
        Me.ucPieChartQuotation.Axis.Y.TickmarkInterval = 0.5
        Me.ucPieChartQuotation.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Y.Visible = False
        Me.ucPieChartQuotation.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotation.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Y2.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y2.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Y2.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Y2.TickmarkInterval = 0.5
        Me.ucPieChartQuotation.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Y2.Visible = False
        Me.ucPieChartQuotation.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucPieChartQuotation.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Z.Visible = False
        Me.ucPieChartQuotation.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucPieChartQuotation.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucPieChartQuotation.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucPieChartQuotation.Axis.Z2.LineThickness = 1
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z2.MajorGridLines.Visible = True
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucPieChartQuotation.Axis.Z2.MinorGridLines.Visible = False
        Me.ucPieChartQuotation.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartQuotation.Axis.Z2.Visible = False
        Me.ucPieChartQuotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucPieChartQuotation.Border.Color = System.Drawing.Color.White
        Me.ucPieChartQuotation.ColorModel.AlphaLevel = CType(255, Byte)
        Me.ucPieChartQuotation.ColorModel.ColorBegin = System.Drawing.Color.Transparent
        Me.ucPieChartQuotation.ColorModel.ColorEnd = System.Drawing.Color.Transparent
        Me.ucPieChartQuotation.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        DoughnutChartAppearance1.InnerRadius = 90
        DoughnutChartAppearance1.Labels.LeaderLineColor = System.Drawing.Color.DarkGray
        Me.ucPieChartQuotation.DoughnutChart = DoughnutChartAppearance1
        Me.ucPieChartQuotation.Effects.Effects.Add(GradientEffect4)
        Me.ucPieChartQuotation.EmptyChartText = "Data Not Available. "
        Me.ucPieChartQuotation.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucPieChartQuotation.Legend.BorderColor = System.Drawing.Color.White
        Me.ucPieChartQuotation.Legend.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotation.Legend.Margins.Bottom = 0
        Me.ucPieChartQuotation.Legend.Margins.Left = 80
        Me.ucPieChartQuotation.Legend.Margins.Right = 0
        Me.ucPieChartQuotation.Legend.Margins.Top = 80
        Me.ucPieChartQuotation.Legend.SpanPercentage = 50
        Me.ucPieChartQuotation.Legend.Visible = True
        Me.ucPieChartQuotation.Location = New System.Drawing.Point(345, 312)
        Me.ucPieChartQuotation.Name = "ucPieChartQuotation"
        Me.ucPieChartQuotation.Size = New System.Drawing.Size(611, 315)
        Me.ucPieChartQuotation.TabIndex = 717
        Me.ucPieChartQuotation.Tooltips.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucPieChartQuotation.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucPieChartQuotation.Tooltips.HighlightFillColor = System.Drawing.Color.Gainsboro
        Me.ucPieChartQuotation.Tooltips.HighlightOutlineColor = System.Drawing.Color.Gainsboro
        '
        'ugbSub8
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.White
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ugbSub8.Appearance = Appearance20
        Me.ugbSub8.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSoftRectangle
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.ugbSub8.ContentAreaAppearance = Appearance21
        Me.ugbSub8.Controls.Add(Me.lblQuotAmount)
        Me.ugbSub8.Controls.Add(Me.lblQuotCount)
        Me.ugbSub8.Controls.Add(Me.lblQuotation)
        Me.ugbSub8.Location = New System.Drawing.Point(180, 41)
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
        Me.lblQuotAmount.TabIndex = 47
        Me.lblQuotAmount.Text = "Amount"
        Me.lblQuotAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQuotCount
        '
        Me.lblQuotCount.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotCount.Font = New System.Drawing.Font("Verdana", 27.75!)
        Me.lblQuotCount.ForeColor = System.Drawing.Color.Black
        Me.lblQuotCount.Location = New System.Drawing.Point(19, 67)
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
        Me.lblQuotation.Location = New System.Drawing.Point(57, 27)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(73, 16)
        Me.lblQuotation.TabIndex = 38
        Me.lblQuotation.Text = "Quotation"
        Me.lblQuotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.lblProducts)
        Me.UltraTabPageControl6.Controls.Add(Me.ucPieChartProducts)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1231, 670)
        '
        'lblProducts
        '
        Me.lblProducts.AutoSize = True
        Me.lblProducts.BackColor = System.Drawing.Color.Transparent
        Me.lblProducts.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lblProducts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblProducts.Location = New System.Drawing.Point(652, 144)
        Me.lblProducts.Name = "lblProducts"
        Me.lblProducts.Size = New System.Drawing.Size(62, 14)
        Me.lblProducts.TabIndex = 766
        Me.lblProducts.Text = "Products"
        Me.lblProducts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucPieChartProducts
        '
        Me.ucPieChartProducts.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart
        Me.ucPieChartProducts.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement13.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement13.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucPieChartProducts.Axis.PE = PaintElement13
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
        Me.ucPieChartProducts.Axis.X.TickmarkInterval = 0.5
        Me.ucPieChartProducts.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucPieChartProducts.Axis.X.Visible = False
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
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
