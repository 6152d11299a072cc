' Fills a quotation dashboard form with its current-month figures and a thirteen-month overview,
' and handles its refresh, exit, chart and context-menu events. Each fill method gets the current
' month's bounds from clsApp.DatePeriod.Current.Month and builds SQL whose qhDate Between
' condition comes from ClsConditionBuilder. It runs the SQL through clsDataStore.Access and binds
' the result to a label, a grid or a chart. The pie fills pass null group names to
' gp_LabelNullGroup so they show as "-NONE-". Every handler sets the wait cursor, shows any
' exception in a message box and then restores the arrow cursor.
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance

Partial Public Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

#Region "Fill Methods"

    ''' <summary>
    ''' Runs two scalar queries over the same current-month bounds, one counting quotation headers
    ''' and one summing their net amount, and writes both results to labels.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lnQCount As Long
            Dim lnQAmt As Long
            Dim lcsql As String
            Dim ldblFDate, ldblTDate As Date
            Dim lobjConditionBuilder As New ClsConditionBuilder

            'Count Quotation for the Month
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            lcsql = " SELECT COUNT(qhID) FROM QuotationHeader "
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery

            lnQCount = clsDataStore.Access.GetSingleValue(lcsql)


            'Count Quotation Amount for the Month
            lobjConditionBuilder = New ClsConditionBuilder
            ' SUM over no rows is null in SQL, so it is wrapped in ClsFieldParser.FieldIsNull with
            ' 0 as the fallback before the value is stored in a Long.
            lcsql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader "
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery

            lnQAmt = clsDataStore.Access.GetSingleValue(lcsql)

            'Show
            lblQuotCount.Text = lnQCount
            ' A comma between digit placeholders switches on the culture's own grouping, so
            ' 1234567 shows as "1,234,567" under en-US. Because the pattern has only #
            ' placeholders, an amount of 0 formats as an empty string.
            lblQuotAmount.Text = Format(lnQAmt, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block because the Catch handles the exception, so this
        ' line runs on failure as well.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts current-month quotations per quotation type name, taken through a LEFT JOIN to
    ''' usrChild, and binds the rows to the quotation-type pie. Every row also carries a constant
    ''' 0.01 in its [%] column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotType()
        Me.Cursor = Cursors.WaitCursor
        Dim dtReport As DataTable
        Dim lcsql As String
        Dim ldblFDate, ldblTDate As Date
        Dim lobjConditionBuilder As New ClsConditionBuilder

        Try
            lblPchartQuotationType.Text = "Quotation Type"
            ' tsmiFupZoom_Click reads this field as the title of the zoom window.
            ws_PieChartTitle_QuotType = "Quotation Type"
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            lcsql = " SELECT usrChild.usrcName AS [Quotation Type],Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] FROM QuotationHeader LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID"
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery
            lcsql = lcsql & "GROUP BY usrChild.usrcName"

            dtReport = clsDataStore.Access.FillStatement(lcsql)
            ' An empty result skips the relabelling but is still bound to the chart.
            If dtReport.Rows.Count > 0 Then
                ' Every row with a null name is relabelled "-NONE-".
                gp_LabelNullGroup(dtReport, "Quotation Type", "-NONE-")
            End If

            ucPieChartQuotationType.DataSource = dtReport
            ' Only the local reference is cleared here. The chart still holds the table through
            ' its DataSource, which the zoom handler reads back later.
            dtReport = Nothing
            lobjConditionBuilder = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists count and total net value per employee for the current month in grdEmployee, with the
    ''' highest value first.
    ''' </summary>
    Private Sub wp_Fill_Grid_Employee()
        Me.Cursor = Cursors.WaitCursor
        Dim ldtReport As DataTable
        Dim lcsql As String
        Dim ldblFDate, ldblTDate As Date
        Dim lobjConditionBuilder As New ClsConditionBuilder
        Try
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            ' The hand-written WHERE ends in "AND " so that the builder's date condition can be
            ' appended. Because emp.empIsActive must match the true value, quotations with no
            ' matching employee drop out despite the LEFT JOIN.
            lcsql = "SELECT emp.EmpName AS [Employee], Count(QuotationHeader.qhID) As [Count], Sum(QuotationHeader.qhNetAmount) as [Value] " & _
                 "FROM QuotationHeader LEFT JOIN Employee emp on QuotationHeader.empID=emp.empID " & _
                 "WHERE emp.empIsActive =" & ClsValueParser.BooleanValue(True) & " AND "

            ' With an empty base query, GetQuery supplies the condition text that is joined onto
            ' the hand-written SQL below.
            lobjConditionBuilder.BaseQuery = ""
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)

            lcsql = lcsql & lobjConditionBuilder.GetQuery & "GROUP BY emp.empName ORDER BY Sum(QuotationHeader.qhNetAmount) DESC"

            ldtReport = clsDataStore.Access.FillStatement(lcsql)

            grdEmployee.DataSource = ldtReport
            ' The column indexes 0, 1 and 2 follow the select order of Employee, Count and Value,
            ' so they must change if that select list changes.
            grdEmployee.DisplayLayout.Bands(0).Columns(0).Width = 270
            grdEmployee.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.SizeInPoints = 10
            grdEmployee.DisplayLayout.Bands(0).Columns(1).CellAppearance.FontData.SizeInPoints = 10
            grdEmployee.DisplayLayout.Bands(0).Columns(2).CellAppearance.FontData.SizeInPoints = 10
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Counts current-month quotations per employee name for the employee pie, using the same [%]
    ''' constant column as the quotation-type pie.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Employee()
        Me.Cursor = Cursors.WaitCursor
        Dim dtReport As DataTable
        Dim lcsql As String
        Dim ldblFDate, ldblTDate As Date
        Dim lobjConditionBuilder As New ClsConditionBuilder

        Try
            lblPchartEmployees.Text = "Employees"
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            ' The LEFT JOIN groups quotations without a matching employee under a null name. That
            ' name is relabelled below, in whatever row it lands.
            lcsql = "select Employee.empName as [Employee], Count(QuotationHeader.qhID) as [Count],0.01 AS [%] from QuotationHeader Left Join Employee on QuotationHeader.empID=Employee.empID "
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery
            lcsql = lcsql & "GROUP BY Employee.empName"


            dtReport = clsDataStore.Access.FillStatement(lcsql)
            If dtReport.Rows.Count > 0 Then
                gp_LabelNullGroup(dtReport, "Employee", "-NONE-")
            End If
            ucPieChartEmployees.DataSource = dtReport
            dtReport = Nothing


            lobjConditionBuilder = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Despite the column name [Count], the value here is the sum of qdQty per product across the
    ''' lines of current-month quotations.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Products()
        Me.Cursor = Cursors.WaitCursor
        Dim dtReport As DataTable
        Dim lcsql As String
        Dim ldblFDate, ldblTDate As Date
        Dim lobjConditionBuilder As New ClsConditionBuilder

        Try
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            ' A header with no detail lines still yields a row through the LEFT JOINs. That row
            ' has a null product and a null quantity, and the null name is relabelled below.
            lcsql = "select Product.prodName as [Product] , SUM(QuotationDetails.qdQty) AS [Count],0.01 AS [%] FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Product on QuotationDetails.prodID= Product.prodID)"
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery
            lcsql = lcsql & "GROUP BY Product.prodName"


            dtReport = clsDataStore.Access.FillStatement(lcsql)
            If dtReport.Rows.Count > 0 Then
                gp_LabelNullGroup(dtReport, "Product", "-NONE-")
            End If
            ucPieChartProducts.DataSource = dtReport
            dtReport = Nothing


            lobjConditionBuilder = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts current-month quotations per customer name. Unlike the other pie queries, it selects
    ''' no [%] column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Customers()
        Me.Cursor = Cursors.WaitCursor
        Dim dtReport As DataTable
        Dim lcsql As String
        Dim ldblFDate, ldblTDate As Date
        Dim lobjConditionBuilder As New ClsConditionBuilder

        Try
            clsApp.DatePeriod.Current.Month(ldblFDate, ldblTDate)
            lcsql = "select Customer.cusName as [Customer] , Count(QuotationHeader.qhID) AS [Count] FROM QuotationHeader LEFT JOIN Customer on QuotationHeader.cusID= Customer.cusID"
            lobjConditionBuilder.BaseQuery = lcsql
            lobjConditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldblFDate, ldblTDate, True)
            lcsql = lobjConditionBuilder.GetQuery
            lcsql = lcsql & "GROUP BY Customer.cusName"


            dtReport = clsDataStore.Access.FillStatement(lcsql)
            If dtReport.Rows.Count > 0 Then
                gp_LabelNullGroup(dtReport, "Customer", "-NONE-")
            End If
            ' The result is bound to ucPcCustomers, which is not among the charts given a "No
            ' Data." handler in this class.
            ucPcCustomers.DataSource = dtReport
            dtReport = Nothing


            lobjConditionBuilder = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds thirteen zero-filled monthly buckets, from the first day of the month twelve months
    ''' back through the current month. It overlays the net amount totals from the database and
    ''' binds the buckets to chtOverview.
    ''' </summary>
    Private Sub wp_Fill_OverviewChart()
        Me.Cursor = Cursors.WaitCursor
        Dim lcsql As String
        Dim lobjConditionBuilder As ClsConditionBuilder
        Dim ldtData, lobjData As DataTable
        Dim ldrChart, drRow As DataRow
        Dim ldblDate, ldblFDate, ldblTDate As Date
        Dim lnFDay, lnTotal As Long
        Dim lnMonth, lnYear, lnTMonth As Integer

        Try
            chtOverview.Axis.Y.RangeType = AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.None

            lobjConditionBuilder = New ClsConditionBuilder
            lobjData = New DataTable
            ldtData = New DataTable

            ldtData.Columns.Add("Month", GetType(String))
            ldtData.Columns.Add("Year", GetType(String))
            ldtData.Columns.Add("MonthYear", GetType(String))
            ldtData.Columns.Add("Amount", GetType(Double))

            ' For example, if today is 15 March of year Y, this gives 15 March of Y-1. The bucket
            ' range then becomes March Y-1 to March Y, which is thirteen months with the current
            ' month included.
            ldblDate = Today.AddMonths(-12)

            lnMonth = ldblDate.Month
            lnYear = ldblDate.Year
            lnFDay = ldblDate.Date.Day

            ' The start is pinned to day 1 of that month, so stepping by whole months below always
            ' lands on the first of each month.
            ldblFDate = CDate(CStr(lnYear) & "/" & CStr(lnMonth) & "/" & "01")
            ldblTDate = Today

            ldblDate = ldblFDate
            ' i runs from 0 to 12 inclusive, which gives thirteen rows. The first pass keeps the
            ' start month, and each later pass moves forward one month.
            For i As Integer = 0 To 12
                If i > 0 Then ldblDate = ldblDate.AddMonths(1)
                lnTMonth = ldblDate.Month
                drRow = ldtData.NewRow
                ' The three-letter month text must equal the month text the SQL returns, or that
                ' month's total is never copied in.
                drRow.Item("Month") = MonthName(lnTMonth, False).Substring(0, 3)
                drRow.Item("Year") = ldblDate.Year
                ' MonthYear is the label the chart shows, for example "Mar" followed by the year's
                ' last two digits.
                drRow.Item("MonthYear") = MonthName(lnTMonth, False).Substring(0, 3) & " " & CStr(ldblDate.Year).Substring(2, 2)

                ' Months with no matching database row keep this 0 and still appear on the chart.
                drRow.Item("Amount") = 0
                ldtData.Rows.Add(drRow)
                drRow = Nothing
            Next


            'Get Data
            lcsql = "SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " AS [Month], Year(qhDate) AS [Year], sum(qhNetAmount) AS [Amount] from QuotationHeader"
            lcsql = lcsql & " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ", Year(qhDate)"

            lobjData = clsDataStore.Access.FillStatement(lcsql)
            ' Each result row is checked against all thirteen buckets, and a match overwrites that
            ' bucket's zero with the database total.
            For Each drRow In lobjData.Rows
                For Each ldrChart In ldtData.Rows
                    If ldrChart.Item("Month") = drRow.Item("Month") And ldrChart.Item("Year") = drRow.Item("Year") Then
                        ldrChart.Item("Amount") = drRow.Item("Amount")
                    End If
                Next
            Next

            ' Month and Year are needed only for matching. Removing them leaves MonthYear and
            ' Amount as the only columns bound to the chart.
            ldtData.Columns.Remove("Month")
            ldtData.Columns.Remove("Year")

            chtOverview.DataSource = ldtData
            chtOverview.DataBind()

            ' If all thirteen buckets sum to 0, the data source is cleared after binding, so the
            ' chart shows no series instead of flat zero bars.
            lnTotal = CLng(ldtData.Compute("SUM(Amount)", ""))
            If lnTotal = 0 Then
                chtOverview.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

    ''' <summary>
    ''' Reloads the dashboard through wp_Fill, with this handler's own wait cursor and error box.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_Fill()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDashExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    ''' <summary>
    ''' The two context menus get their renderers only after InitializeComponent, because that call
    ''' creates the menu objects.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        cmsEnquiry.Renderer = New ClsToolbarRenderer
        cmsFollowUp.Renderer = New ClsToolbarRenderer
    End Sub


    ''' <summary>
    ''' Replaces the products pie's invalid-data display, such as for an empty table, with a centred
    ''' grey "No Data." label at a fixed size.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartProducts.InvalidDataReceived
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
    ''' Gives the quotation-type pie the same "No Data." label as the products pie.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartQuotationType.InvalidDataReceived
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

    Private Sub ucPieChartClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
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
    ''' Each of these menu handlers reloads a single chart through one fill call, wrapped in the
    ''' same cursor and message-box pattern.
    ''' </summary>
    Private Sub tsmiLeadType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeadType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_LeadType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRegion.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Region()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSource.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Soruce()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPriority.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Priority()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiStage.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Stage()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens frmMISZoom as a modal dialog on the table currently bound to ucPieChartProducts,
    ''' titled with ws_PieChartTitle_Lead. The export flag is taken from wb_CanExportToExcel.
    ''' </summary>
    Private Sub tsmiLeadZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeadZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ldtData As New DataTable
            Dim lfrmMISZoom As New frmMISZoom
            lfrmMISZoom.pTitle = ws_PieChartTitle_Lead
            lfrmMISZoom.pCanExportToPng = wb_CanExportToExcel
            ' The DataSource is read back as a DataTable, so the zoom shows whatever the last
            ' products fill bound.
            ldtData = ucPieChartProducts.DataSource
            lfrmMISZoom.pDataTable = ldtData
            lfrmMISZoom.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            lfrmMISZoom.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the same zoom window for the quotation-type pie, using the title that
    ''' wp_Fill_Piechart_QuotType stored.
    ''' </summary>
    Private Sub tsmiFupZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFupZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ldtData As New DataTable
            Dim lfrmMISZoom As New frmMISZoom
            lfrmMISZoom.pTitle = ws_PieChartTitle_QuotType
            lfrmMISZoom.pCanExportToPng = wb_CanExportToExcel
            ldtData = ucPieChartQuotationType.DataSource
            lfrmMISZoom.pDataTable = ldtData
            lfrmMISZoom.ShowDialog()
            lfrmMISZoom.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloading the quotation-type pie also resets its label and the zoom title field.
    ''' </summary>
    Private Sub tsmiFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFollowUp.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_QuotType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiClosure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClosure.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Closure()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiWon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWon.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Won()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLost.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Lost()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Cancel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
