' Builds the team dashboard's quotation views for the current month: pie charts grouped by
' quotation type, product, brand and customer, a ranked grid of employee amounts, and drill-down
' windows that list discount and tax lines. Each filler gets the month's start and end dates, adds
' team and date conditions to a ClsConditionBuilder over a fixed base query, runs the SQL through
' clsDataStore.Access.FillStatement and binds the table to a chart or grid. The quotation-type,
' brand and customer fillers share ucPieChartQuotation and store their title in
' ws_PieChartTitle_FollowUp, which the zoom handler reads along with that chart's data, so the
' filler that ran last decides what the zoom shows. Clicking a chart label opens its context menu,
' and a chart with no usable data shows a fixed "No Data." message.
Partial Public Class frmDash_Team
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Product pie chart, filled only by wp_Fill_Piechart_Product; unlike ucPieChartQuotation, no
    ''' other filler here writes to it, and no title or label is set for it.
    ''' </summary>
    Private WithEvents ucPieChartProducts As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' Opens a maximized child window listing this month's discounted quotation lines for the team.
    ''' The wait cursor is set before the Try and reset after it; because the Catch shows the error
    ''' and does not rethrow, the reset always runs.
    ''' </summary>
    Private Sub wp_Dash_Discount()
        'Purpose : Call DiscountBrakeup Querry
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder
            Dim ld_StartDate, ld_EndDate As DateTime
            ' An empty discount label means there is nothing to drill into, so the user gets a
            ' warning and no query runs.
            If lblDiscountAmount.Text = "" Then
                MsgBox("No Discount.", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else

                ' Month fills both locals with the current month's bounds, which the Between
                ' condition below uses as its range.
                clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
                ' Detail rows are the base table and are left-joined outward, so a line whose
                ' product or header is missing still appears, with blank columns. The joins are
                ' nested in parentheses so that each one applies to the result of the one before.
                Dim ls_Sql As String = "select QuotationHeader.qhNo As [Quotation No.]," & _
                   "QuotationHeader.qhDate As [Date], " & _
                   "QuotationHeader.qhName AS [Name], " & _
                   "Product.prodName AS [Product Name]," & _
                   "QuotationDetails.qdQty AS [Quantity]," & _
                   "QuotationDetails.qdRate AS [Rate], " & _
                   "QuotationDetails.qdDiscountPercentage AS [Discount %], " & _
                   "QuotationDetails.qdDiscountAmount AS [Discount]," & _
                   "QuotationDetails.qdAmount As [Total] " & _
                   "from (((QuotationDetails Left Join Product on Product.prodID=QuotationDetails.prodID)" & _
                   " Left Join QuotationHeader on QuotationDetails.qhID=QuotationHeader.qhID) " & _
                   " LEFT JOIN Team ON QuotationHeader.tID = Team.tID) "
                lo_Criteria.BaseQuery = ls_Sql

                ' Narrows to quotations whose header belongs to the dashboard's team.
                lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)

                lo_Criteria.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
                ' Keeps only lines with a discount amount above zero; a line with 0 discount, or a
                ' null one, is left out even if its quotation is in range.
                lo_Criteria.Add("QuotationDetails.qdDiscountAmount", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
                ls_Sql = lo_Criteria.GetQuery()


                ' A new zoom form replaces the global reference on each call; any earlier window
                ' stays open as its own MDI child, because only the reference changes.
                go_frmZoomDetails = New frmZoomDetails


                Dim ls_Title As String = "Quotation Discount"

                Dim ls_Querry As String = ls_Sql
                go_frmZoomDetails.pTitle = ls_Title
                go_frmZoomDetails.pQuery = ls_Querry
                ' The export permission is passed through from this dashboard, so the drill-down
                ' follows the same rule.
                go_frmZoomDetails.pCanExportToExcel = Me.wb_CanExportToExcel
                go_frmZoomDetails.Focus()
                ' Setting MdiParent before Show makes the window open inside the main window
                ' instead of as a separate top-level form.
                go_frmZoomDetails.MdiParent = ow_Main
                go_frmZoomDetails.WindowState = FormWindowState.Maximized
                go_frmZoomDetails.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens a maximized child window listing the team's quotation tax rows for the current month.
    ''' It follows the same steps as the discount drill-down, with the tax tables as the source.
    ''' </summary>
    Private Sub wp_Dash_Tax()
        'Purpose : Call TaxBrakeup Querry
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder
            Dim ld_StartDate, ld_EndDate As DateTime
            ' An empty tax label stops the drill-down with a warning, and the cursor is still
            ' reset after the Try.
            If lblTaxAmount.Text = "" Then
                MsgBox("No Tax.", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else

                clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
                ' QuotationTax is the base table; the tax name and header come from left joins, so
                ' a tax row with no matching Tax record still lists, with an empty tax type.
                Dim ls_Sql As String = "select QuotationHeader.qhNo As [Quotation No.]," & _
                  "QuotationHeader.qhDate As [Date], " & _
                  "QuotationHeader.qhName AS [Name], " & _
                  "QuotationTax.qtaxTaxableItem As [Taxable Item]," & _
                  "QuotationTax.qtaxTaxableAmount AS [Taxable Amount], " & _
                  "Tax.taxName As [Tax Type]," & _
                  "QuotationTax.qtaxPercentage AS [Tax %], " & _
                  "QuotationTax.qtaxAmount AS [Tax Amount]" & _
                  "from (((QuotationTax Left Join Tax ON QuotationTax.taxID=Tax.taxID)" & _
                  "Left Join QuotationHeader on QuotationTax.qhID=QuotationHeader.qhID)" & _
                  " LEFT JOIN Team ON QuotationHeader.tID = Team.tID) "
                lo_Criteria.BaseQuery = ls_Sql


                lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)

                ' Only the team and date filters apply here, with no amount filter, so zero-amount
                ' tax rows in the month are listed too.
                lo_Criteria.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
                ls_Sql = lo_Criteria.GetQuery()

                ' As in the discount view, the global reference is replaced by a new form on each
                ' call.
                go_frmZoomDetails = New frmZoomDetails


                Dim ls_Title As String = "Quotation Tax"

                Dim ls_Querry As String = ls_Sql
                go_frmZoomDetails.pTitle = ls_Title
                go_frmZoomDetails.pQuery = ls_Querry
                go_frmZoomDetails.pCanExportToExcel = Me.wb_CanExportToExcel
                go_frmZoomDetails.Focus()
                go_frmZoomDetails.MdiParent = ow_Main
                go_frmZoomDetails.WindowState = FormWindowState.Maximized
                go_frmZoomDetails.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the shared quotation pie chart with the number of team quotations per quotation type
    ''' for the current month, and records "Quotation Type" as the title the zoom handler will use.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotType()
        'Purpose : To Fill Pie Chart for Quotation type
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Criteria As ClsConditionBuilder
            Dim ld_StartDate As DateTime
            Dim ld_EndDate As DateTime
            Dim lo_Table As DataTable
            Me.Cursor = Cursors.WaitCursor
            lo_Criteria = New ClsConditionBuilder
            ' The clickable label and the stored zoom title change together, so the label, the
            ' chart and the zoom view stay in step.
            Me.lblPchartQuotation.Text = "Quotation Type ..."
            ws_PieChartTitle_FollowUp = "Quotation Type"
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
            ' The left join keeps quotations that have no type: their name is null and they form a
            ' single null group. The % column is the constant 0.01 on every row, and nothing in
            ' this code changes it.
            Dim ls_Sql As String = " SELECT usrChild.usrcName AS [Quotation Type]," & _
                             "Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] " & _
                             "FROM QuotationHeader " & _
                             "LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID"
            lo_Criteria.BaseQuery = ls_Sql

            lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)

            ' The date column is written without a table prefix here, unlike the team column.
            lo_Criteria.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ls_Sql = lo_Criteria.GetQuery()
            ' GROUP BY must come after the conditions the builder produces, so it is added only
            ' after GetQuery. The grouping column must match the non-aggregated column in the
            ' SELECT.
            ls_Sql = ls_Sql & " GROUP BY usrChild.usrcName"
            lo_Table = clsDataStore.Access.FillStatement(ls_Sql)
            ' Every row is checked, so a null group gets the label in any position.
            If lo_Table.Rows.Count > 0 Then
                ' The null group's empty label is replaced with "-NONE-" in the "Quotation Type"
                ' column. The column name must match the alias in the SELECT.
                gp_LabelNullGroup(lo_Table, "Quotation Type", "-NONE-")
            End If
            ' An empty result still reaches the chart, because the Rows.Count check only skips
            ' relabelling. Binding replaces whatever brand or customer data the chart held before.
            Me.ucPieChartQuotation.DataSource = lo_Table
            lo_Table = Nothing
            lo_Criteria = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the product pie chart with quantities, not line counts, for the team's quotations this
    ''' month. For example, two lines for the same product with quantities 3 and 5 give one slice
    ''' with Count 8.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Product()
        'Purpose : To Fill Pie Chart for Products
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ld_StartDate As DateTime
            Dim ld_EndDate As DateTime
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder
            Dim lo_Table As DataTable
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
            ' Headers are the base table. A quotation with no detail lines still yields a row with
            ' a null product and a null sum, and that row falls into the null group.
            Dim ls_Sql As String = "select Product.prodName as [Product] , SUM(QuotationDetails.qdQty) AS [Count],0.01 AS [%] " & _
                                         "FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)" & _
                                         "Left Join Product on QuotationDetails.prodID= Product.prodID)"

            lo_Criteria.BaseQuery = ls_Sql
            lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)
            lo_Criteria.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ls_Sql = lo_Criteria.GetQuery()
            ' The appended GROUP BY must stay in step with the Product alias's source column;
            ' otherwise each line would form its own group.
            ls_Sql = ls_Sql & " GROUP BY Product.prodName"
            lo_Table = clsDataStore.Access.FillStatement(ls_Sql)
            If lo_Table.Rows.Count > 0 Then
                ' The null-product group, which includes quotations without lines, is labelled
                ' "-NONE-" in the "Product" column.
                gp_LabelNullGroup(lo_Table, "Product", "-NONE-")
            End If
            ' Only this chart is rebound, so the quotation chart and its zoom title stay as they
            ' were.
            Me.ucPieChartProducts.DataSource = lo_Table
            lo_Table = Nothing
            lo_Criteria = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the shared quotation pie chart with the number of quotation lines per brand for the
    ''' month and sets the label and zoom title to "Brand".
    ''' </summary>
    Private Sub wp_Fill_Piechart_Brand()
        'Purpose : To Fill Pie Chart for Brand
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder

            Me.lblPchartQuotation.Text = "Brand ..."
            ws_PieChartTitle_FollowUp = "Brand"

            Dim ld_StartDate As DateTime
            Dim ld_EndDate As DateTime
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
            ' Count(qdID) counts detail lines and skips nulls. For example, a quotation with two
            ' lines of brand A and one line with no brand gives A = 2 and a null group of 1, while
            ' a quotation with no lines adds a null-brand row with Count 0.
            Dim ls_Sql As String = "select Brand.bndName as [Brand] , Count(QuotationDetails.qdID) AS [Count],0.01 AS [%] " & _
                                         "FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)" & _
                                         "Left Join Brand on QuotationDetails.bndID= Brand.bndID)"

            lo_Criteria.BaseQuery = ls_Sql

            lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)
            lo_Criteria.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ls_Sql = lo_Criteria.GetQuery()

            ' As in the other fillers, GROUP BY goes after the builder's conditions.
            ls_Sql = ls_Sql & " GROUP BY Brand.bndName"
            Dim lo_Table As DataTable
            lo_Table = clsDataStore.Access.FillStatement(ls_Sql)
            If lo_Table.Rows.Count > 0 Then
                ' Relabels the null brand group, which collects lines without a brand and
                ' quotations without lines, to "-NONE-".
                gp_LabelNullGroup(lo_Table, "Brand", "-NONE-")
            End If
            ' This writes to the same chart as the quotation-type and customer fillers, so the
            ' last one called decides what the chart and its zoom show.
            Me.ucPieChartQuotation.DataSource = lo_Table
            lo_Table = Nothing
            lo_Criteria = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the shared quotation pie chart with the number of team quotations per customer for the
    ''' month and sets the label and zoom title to "Customer".
    ''' </summary>
    Private Sub wp_Fill_Piechart_Customer()
        'Purpose : To Fill Pie Chart for Customer
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder
            Me.lblPchartQuotation.Text = "Customer ..."
            ws_PieChartTitle_FollowUp = "Customer"
            Dim ld_StartDate As DateTime
            Dim ld_EndDate As DateTime
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
            ' Each header is counted once, because no detail join multiplies rows. Headers whose
            ' customer is missing fall into one null group.
            Dim ls_Sql As String = "select Customer.cusName as [Customer] , Count(QuotationHeader.qhID) AS [Count],0.01 AS [%] " & _
                                         "FROM QuotationHeader LEFT JOIN Customer on QuotationHeader.cusID= Customer.cusID"
            lo_Criteria.BaseQuery = ls_Sql

            lo_Criteria.Add("QuotationHeader.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)
            lo_Criteria.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ls_Sql = lo_Criteria.GetQuery()

            ls_Sql = ls_Sql & " GROUP BY Customer.cusName"
            Dim lo_Table As DataTable
            lo_Table = clsDataStore.Access.FillStatement(ls_Sql)
            If lo_Table.Rows.Count > 0 Then
                ' Customers that come back null are shown as "-NONE-".
                gp_LabelNullGroup(lo_Table, "Customer", "-NONE-")
            End If
            ' This replaces the quotation-type or brand data in the shared chart.
            Me.ucPieChartQuotation.DataSource = lo_Table
            lo_Table = Nothing
            lo_Criteria = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After the designer has built the controls, the four context menus get the custom toolbar
    ''' renderer. It must run after InitializeComponent, because the menus do not exist before then.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()


        ' Add your code after InitializeComponent call.
        Me.cmsEnquiry.Renderer = New ClsToolbarRenderer
        Me.cmsTeamQuotation.Renderer = New ClsToolbarRenderer
        Me.cmsRevenue.Renderer = New ClsToolbarRenderer
        Me.cmsClosure.Renderer = New ClsToolbarRenderer

    End Sub

    ''' <summary>
    ''' Replaces the chart's default invalid-data text with a centred, dark grey "No Data.". Turning
    ''' off best-fit sizing keeps the 12-point bold font from being rescaled.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartLead.InvalidDataReceived
        'Purpose 	: To set data invalid message
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the shared quotation chart the same "No Data." styling, so an empty result from any of
    ''' its three fillers looks the same.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartQuotation.InvalidDataReceived
        'Purpose 	: To set data invalid message
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the enquiry menu at 10,15 relative to the label, so the menu appears just below and to
    ''' the right of the label's top-left corner.
    ''' </summary>
    Private Sub lblPchartLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPchartLead.Click
        'Purpose 	: To set ContextMenu Strip visiblity
        Try
            Me.cmsEnquiry.Show(Me.lblPchartLead, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the quotation menu below its label; the label text shows which grouping is currently
    ''' loaded.
    ''' </summary>
    Private Sub lblPchartFupType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPchartQuotation.Click
        'Purpose 	: To set ContextMenu Strip visiblity
        Try
            Me.cmsTeamQuotation.Show(Me.lblPchartQuotation, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiLeadType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiLeadType.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRegion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRegion.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSource.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiPriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPriority.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiStage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiStage.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the lead chart's current data in a modal zoom form titled with ws_PieChartTitle_Lead.
    ''' The export flag for the zoom's image export is taken from the Excel export permission.
    ''' </summary>
    Private Sub tsmiLeadZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiLeadZoom.Click
        'Purpose 	: To show zoomed form while clicking graph
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Table As New DataTable
            Dim lo_MainForm As New frmMISZoom
            lo_MainForm.pTitle = ws_PieChartTitle_Lead
            lo_MainForm.pCanExportToPng = wb_CanExportToExcel
            ' The new DataTable created above is discarded here. DataSource is converted to
            ' DataTable on assignment, and if it holds another type the conversion throws and the
            ' Catch reports it.
            lo_Table = ucPieChartLead.DataSource
            lo_MainForm.pDataTable = lo_Table
            lo_MainForm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly once the dialog returns.
            lo_MainForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Zooms the shared quotation chart. The title comes from ws_PieChartTitle_FollowUp, which the
    ''' last quotation-type, brand or customer filler set, so the title and the data belong to the
    ''' same grouping.
    ''' </summary>
    Private Sub tsmiFupZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiZoom.Click
        'Purpose 	: To show zoomed form while clicking graph
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Table As New DataTable
            Dim lo_MainForm As New frmMISZoom
            lo_MainForm.pTitle = ws_PieChartTitle_FollowUp
            lo_MainForm.pCanExportToPng = wb_CanExportToExcel
            lo_Table = ucPieChartQuotation.DataSource
            lo_MainForm.pDataTable = lo_Table
            lo_MainForm.ShowDialog()
            ' Disposes the modal zoom form after it closes, as the lead zoom does.
            lo_MainForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiFollowUp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiClosure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiClosure.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiWon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiWon.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiLost.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCancel.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the top-performer grid with each active employee's summed net quotation amount for the
    ''' team this month, highest first.
    ''' </summary>
    Private Sub wp_Fill_GridTopPerformer()
        'Purpose : To Fill Top Perfomers
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ld_StartDate As DateTime
            Dim ld_EndDate As DateTime
            Dim lo_Criteria As ClsConditionBuilder
            lo_Criteria = New ClsConditionBuilder
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)
            ' The SQL text ends in " AND " and the builder's base query is empty, so the builder's
            ' output is appended directly after the active-employee filter. The builder therefore
            ' has to return only conditions here.
            Dim ls_Sql As String = "select Employee.empName as [Employee], " & _
                                   "sum(QuotationHeader.qhNetAmount) as [Amount] " & _
                                   "FROM Employee left join QuotationHeader on QuotationHeader.empID=Employee.empID " & _
                                  "WHERE Employee.empIsActive =" & ClsValueParser.BooleanValue(True) & _
                                   " AND "
            lo_Criteria.BaseQuery = ""

            ' Because the team and date conditions test QuotationHeader columns, an employee with
            ' no team quotation in the month has nulls there and drops out, even though the join
            ' is a left join.
            lo_Criteria.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, Me.wl_Title_TeamID, Nothing, True)

            lo_Criteria.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ' The sort runs on the Amount alias, so the largest total comes first. For example,
            ' totals of 500 and 1200 list the 1200 employee on top.
            ls_Sql = ls_Sql & lo_Criteria.GetQuery() & " GROUP BY EmpName ORDER BY Amount DESC"
            Me.grdTopPerformer.DataSource = clsDataStore.Access.FillStatement(ls_Sql)

            ' Columns are looked up by the SELECT aliases after binding. Renaming an alias makes
            ' this lookup throw, which the Catch reports after the grid is already filled.
            Me.grdTopPerformer.DisplayLayout.Bands(0).Columns("Employee").Width = 300
            Me.grdTopPerformer.DisplayLayout.Bands(0).Columns("Amount").Width = 300
            Me.grdTopPerformer.DisplayLayout.Bands(0).Columns("Employee").CellAppearance.FontData.SizeInPoints = 10
            Me.grdTopPerformer.DisplayLayout.Bands(0).Columns("Amount").CellAppearance.FontData.SizeInPoints = 10
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the revenue chart the same centred "No Data." message when its data cannot be drawn.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtRevenue.InvalidDataReceived
        'Purpose 	: To set data invalid message
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the revenue menu at the same 10,15 offset that the pie chart labels use.
    ''' </summary>
    Private Sub lblRevenueChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRevenueChart.Click
        'Purpose 	: To set ContextMenu Strip visiblity
        Try
            Me.cmsRevenue.Show(Me.lblRevenueChart, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Refills the revenue chart with monthly figures. The wait cursor wraps the call, and any
    ''' error is shown before the cursor is reset.
    ''' </summary>
    Private Sub tsmiMontlhy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMontlhy.Click
        'Purpose 	: To set mouse pointer
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_RevenueChart_Monthly()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
