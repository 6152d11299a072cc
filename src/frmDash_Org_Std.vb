''' <summary>
''' Shows a quotation dashboard: the current month's quotation count and net amount in labels, a
''' thirteen-month series of quotation net amounts in chtRevenue, and a pie chart of product
''' quantities quoted this month. Load sets the month label, then wp_Fill runs the three fill
''' routines in turn, and the export right is read after that; the refresh picture runs wp_Fill
''' again. Each fill routine builds SQL text with ClsConditionBuilder and runs it through
''' clsDataStore.Access. The chart InvalidDataReceived handlers replace empty data with a grey "No
''' Data." label. Escape or the exit button closes the form, and closing clears the shared
''' ObjectForm reference to it.
''' </summary>
Public Class frmDash_Org_Std

#Region " Class, Variables "

    ''' <summary>
    ''' Set by wp_CheckViewRights once the dashboard has been filled during Load.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean
    Private ws_PieChartTitle_Lead As String
    ''' <summary>
    ''' Set to "Products" by wp_Fill_Piechart_ProductType_Quotation, in step with the
    ''' lblPchartFupType caption.
    ''' </summary>
    Private ws_PieChartTitle_FollowUp As String
    Private ws_PieChartTitle_Closure As String
#End Region

#Region " Form, ClientSizeChanged, FormClosing "

    ''' <summary>
    ''' Load blanks Text and then maximizes the form, which changes the client size, so the title
    ''' shown after Load comes from this handler and is set again on every resize.
    ''' </summary>
    Private Sub frmDash_Org_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Organization Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub frmDash_Org_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Clears the shared reference so that code holding it no longer sees this closing
            ' form.
            ObjectForm.go_frmDash_Org_Std = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region " CheckRights, Fill_RevenueChart, KeyDown, Close,ToolBarActionHandler, Load, Fill, Fill_Quotation(), Fill_Piechart_ProductType_Quotation(),Fill_Quotation_Overview_Chart,Fill "

    Private Sub wp_CheckViewRights()
        Dim lb_boolean As Boolean
        Try
            lb_boolean = Nothing
            ' The result of the rights check is read back from lb_boolean and stored for the form.
            wf_CheckModuleRights(66, lb_boolean)
            wb_CanExportToExcel = lb_boolean
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row per month for the thirteen months up to today, then fills in booked amounts
    ''' summed per month from Enquiry rows whose status id is 1. Months with no matching rows keep a
    ''' revenue of 0.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart()
        Dim longDay As Long
        Dim intMonth, intYear As Integer
        Dim intWon_month As Integer
        Dim strQuery As String
        Dim objDTMain, objDTValues As DataTable
        Dim objRow, objInnerRow As DataRow
        Dim dtMonthFirstDate, dtCurrentDate, dtWonMonthFirstDate As DateTime
        Dim intMonthCount As Integer
        Dim objCondBuilder As ClsConditionBuilder
        Dim lngCount As Long

        Cursor = Cursors.WaitCursor
        Try
            'to make the value axis dynamic
            chtRevenue.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            'to make the value axis dynamic end
            objCondBuilder = New ClsConditionBuilder()
            objDTValues = New DataTable

            objDTMain = New DataTable
            objDTMain.Columns.Add("WonMonth", GetType(String))
            objDTMain.Columns.Add("WonYear", GetType(String))
            objDTMain.Columns.Add("WonMonthYear", GetType(String))
            objDTMain.Columns.Add("Revenue", GetType(Double))

            ' Only the month and year of this date are kept; the day is replaced by 01 below.
            dtMonthFirstDate = Today.AddMonths(-12)
            intMonth = dtMonthFirstDate.Month
            intYear = dtMonthFirstDate.Year
            longDay = dtMonthFirstDate.Date.Day

            ' The string is implicitly converted to a date, giving the first day of the month
            ' twelve months back. For example, if today is in month 3, the window starts on day 1
            ' of month 3 of last year.
            dtMonthFirstDate = intYear & "/" & intMonth & "/01"
            dtCurrentDate = Today

            dtWonMonthFirstDate = dtMonthFirstDate

            ' Counting 0 to 12 gives 13 rows. The first pass keeps the start month, and each later
            ' pass moves one month on, so the last row is the current month.
            For intMonthCount = 0 To 12
                If intMonthCount > 0 Then dtWonMonthFirstDate = dtWonMonthFirstDate.AddMonths(1)
                intWon_month = dtWonMonthFirstDate.Month

                objRow = objDTMain.NewRow

                objRow("WonMonth") = MonthName(intWon_month, False).Substring(0, 3)
                objRow("WonYear") = dtWonMonthFirstDate.Year

                ' The label is the three-letter month, a space, and the last two digits of the
                ' year. Keeping the year in the label separates the start month from the same
                ' month this year.
                objRow("WonMonthYear") = MonthName(intWon_month, False).Substring(0, 3) & " " & CStr(dtWonMonthFirstDate.Year).Substring(2, 2)

                objRow("Revenue") = 0

                objDTMain.Rows.Add(objRow)
                objRow = Nothing
            Next
            ' Groups by the month abbreviation and the year, so each result row lines up with one
            ' of the pre-built month rows.
            strQuery = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"
            objCondBuilder.BaseQuery = strQuery
            objCondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            objCondBuilder.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtMonthFirstDate, dtCurrentDate, True)
            strQuery = objCondBuilder.GetQuery() & " GROUP BY " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"
            objDTValues = clsDataStore.Access.FillStatement(strQuery)

            For Each objRow In objDTValues.Rows
                For Each objInnerRow In objDTMain.Rows
                    ' A result row is copied only when its month text equals the MonthName
                    ' abbreviation and its year matches. Rows outside the window, or with
                    ' differently formatted month text, are silently dropped.
                    If objInnerRow("WonMonth") = objRow("WonMonth") And objInnerRow("WonYear") = objRow("WonYear") Then
                        objInnerRow("Revenue") = objRow("Revenue")
                    End If
                Next
            Next

            ' Only WonMonthYear (the labels) and Revenue (the values) are left for the chart to
            ' bind.
            objDTMain.Columns.Remove("WonMonth")
            objDTMain.Columns.Remove("WonYear")

            chtRevenue.DataSource = objDTMain
            chtRevenue.DataBind()

            ' A total of zero means every month is empty. Clearing the data source leaves the
            ' chart with no data, so it shows the "No Data." label from
            ' chtRevenue_InvalidDataReceived instead of a flat series.
            lngCount = objDTMain.Compute("SUM(Revenue)", "")
            If lngCount = 0 Then
                chtRevenue.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub frmDash_Org_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intResponce As Long
        Try
            If e.KeyValue = System.Windows.Forms.Keys.Escape Then
                ' Escape only closes the form after the user confirms; answering No leaves it
                ' open.
                intResponce = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "QuotationTracker")
                If intResponce = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_Org_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Icon = My.Resources.ST_Bg_Icon

            Text = ""
            lblQuotCount.Text = ""
            ' Shows the current month, for example month 3 as "Mar" followed by the four-digit
            ' year.
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")

            ' The export right is read after the data is loaded, so a failure in the fill routines
            ' does not stop it, because each routine catches its own errors.
            wp_Fill()
            wp_CheckViewRights()

            ' Maximizing last triggers ClientSizeChanged, which sets the blanked title.
            WindowState = FormWindowState.Maximized

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the two quotation labels from QuotationHeader rows whose qhDate lies between the two
    ''' bounds returned by clsApp.DatePeriod.Current.Month.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Cursor = Cursors.WaitCursor
        Dim objConBui As ClsConditionBuilder
        Dim lngCount As Long
        Dim lngAmount As Long
        Dim strQuery As String
        Dim dtFrom, dtTo As Date
        Try
            objConBui = New ClsConditionBuilder
            Call clsApp.DatePeriod.Current.Month(dtFrom, dtTo)

            strQuery = " SELECT COUNT(qhID) FROM QuotationHeader "
            objConBui.BaseQuery = strQuery
            objConBui.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFrom, dtTo, True)
            strQuery = objConBui.GetQuery()
            lngCount = clsDataStore.Access.GetSingleValue(strQuery)

            objConBui = Nothing
            ' A new builder is made for the second query because it has a different base query; it
            ' gets the same date condition.
            objConBui = New ClsConditionBuilder
            strQuery = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader "
            objConBui.BaseQuery = strQuery
            objConBui.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFrom, dtTo, True)
            strQuery = objConBui.GetQuery()
            ' Assigning to a Long rounds away any fractional part of the summed net amount.
            lngAmount = clsDataStore.Access.GetSingleValue(strQuery)

            lblQuotCount.Text = lngCount
            ' Because of the "#" placeholders, an amount of 0 formats as an empty string, so the
            ' label is blank rather than showing 0.
            lblQuotAmount.Text = Format(lngAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Piechart_ProductType_Quotation()
        Cursor = Cursors.WaitCursor
        Dim dtFrom, dtTo As Date
        Dim objConBui As ClsConditionBuilder = New ClsConditionBuilder
        Try
            Dim strQuery As String
            Dim objTable As DataTable

            lblPchartFupType.Text = "Products"
            ws_PieChartTitle_FollowUp = "Products"
            Call clsApp.DatePeriod.Current.Month(dtFrom, dtTo)

            ' The LEFT JOINs keep headers that have no details and details whose product is
            ' missing; those rows group under a NULL product name. The [%] column is the constant
            ' 0.01 on every row.
            strQuery = " select Product.prodName as [Product] , SUM(QuotationDetails.qdQty) AS [Count], 0.01 AS [%]  FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID) Left Join Product on QuotationDetails.prodID= Product.prodID) "
            objConBui.BaseQuery = strQuery
            ' Only the header date is filtered, so the pie covers quantities on quotations dated
            ' within the period.
            objConBui.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFrom, dtTo, True)

            strQuery = objConBui.GetQuery()

            strQuery = strQuery & " GROUP BY Product.prodName"

            objTable = clsDataStore.Access.FillStatement(strQuery)

            If objTable.Rows.Count > 0 Then
                ' Every row is checked, so the NULL product group gets a label in any position.
                For Each objProdRow As DataRow In objTable.Rows
                    If objProdRow.IsNull("Product") Then
                        ' Labels the NULL product group so the pie shows it as a named slice.
                        objProdRow("Product") = " -NONE- "
                    End If
                Next
            End If

            ucPieChartFollowUp.DataSource = objTable

            objTable = Nothing
            objConBui = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same thirteen-month window and row-matching steps as wp_Fill_RevenueChart, but
    ''' totals qhNetAmount from QuotationHeader and draws into the same chtRevenue chart. wp_Fill
    ''' calls this routine, so the dashboard's chart shows quotation amounts.
    ''' </summary>
    Private Sub wp_Fill_Quotation_Overview_Chart()

        Dim longDay As Long
        Dim intMonth, intYear As Integer
        Dim intFo_month As Integer
        Dim strQuery As String
        Dim objDTMain, objDTValues As DataTable
        Dim objRow, objInnerRow As DataRow
        Dim dtMonthFirstDate, dtCurrentDate, dtFoMonthFirstDate As DateTime
        Dim intMonthCount As Integer
        Dim objCondBuilder As ClsConditionBuilder
        Dim lngCount As Long

        Cursor = Cursors.WaitCursor
        Try
            'to make the value axis dynamic
            chtRevenue.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            'to make the value axis dynamic end
            objCondBuilder = New ClsConditionBuilder()
            objDTValues = New DataTable

            objDTMain = New DataTable
            objDTMain.Columns.Add("Month", GetType(String))
            objDTMain.Columns.Add("Year", GetType(String))
            objDTMain.Columns.Add("MonthYear", GetType(String))
            objDTMain.Columns.Add("Amount", GetType(Double))

            dtMonthFirstDate = Today.AddMonths(-12)
            intMonth = dtMonthFirstDate.Month
            intYear = dtMonthFirstDate.Year
            longDay = dtMonthFirstDate.Date.Day

            dtMonthFirstDate = intYear & "/" & intMonth & "/01"
            dtCurrentDate = Today

            dtFoMonthFirstDate = dtMonthFirstDate

            For intMonthCount = 0 To 12
                If intMonthCount > 0 Then dtFoMonthFirstDate = dtFoMonthFirstDate.AddMonths(1)
                intFo_month = dtFoMonthFirstDate.Month

                objRow = objDTMain.NewRow

                objRow("Month") = MonthName(intFo_month, False).Substring(0, 3)
                objRow("Year") = dtFoMonthFirstDate.Year

                objRow("MonthYear") = MonthName(intFo_month, False).Substring(0, 3) & " " & CStr(dtFoMonthFirstDate.Year).Substring(2, 2)

                objRow("Amount") = 0

                objDTMain.Rows.Add(objRow)
                objRow = Nothing
            Next


            ' No date condition is added, so every month in QuotationHeader is totalled. The
            ' matching loop below keeps only the groups that fall inside the thirteen-month
            ' window.
            strQuery = "SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " AS [Month], Year(qhDate) AS [Year], sum(qhNetAmount) AS [Amount] from QuotationHeader"

            strQuery &= " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ", Year(qhDate)"

            objDTValues = clsDataStore.Access.FillStatement(strQuery)

            For Each objRow In objDTValues.Rows
                For Each objInnerRow In objDTMain.Rows
                    If objInnerRow("Month") = objRow("Month") And objInnerRow("Year") = objRow("Year") Then
                        objInnerRow("Amount") = objRow("Amount")
                    End If
                Next
            Next

            objDTMain.Columns.Remove("Month")
            objDTMain.Columns.Remove("Year")

            chtRevenue.DataSource = objDTMain
            chtRevenue.DataBind()

            ' The DataTable sum is converted to Long, so a total that rounds to 0 also clears the
            ' chart and shows "No Data.".
            lngCount = objDTMain.Compute("SUM(Amount)", "")
            If lngCount = 0 Then
                chtRevenue.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each routine catches its own errors, so a failure in one still lets the later ones run.
    ''' Public, so the dashboard can be refreshed from outside the form as well as by picRefresh.
    ''' </summary>
    Public Sub wp_Fill()
        Try
            wp_Fill_Quotation()
            wp_Fill_Quotation_Overview_Chart()
            wp_Fill_Piechart_ProductType_Quotation()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region " Button, LinkLabel, ComboBox, DateTime..... "

    Private Sub btnDashExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDashExit.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Constructor, VerifyData "

    Public Sub New()
        ' InitializeComponent creates the charts and labels that Load and the fill routines use,
        ' so it must run before Load.
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
        Try
            ' Runs when the bound data cannot be drawn, replacing the chart with a centred "No
            ' Data." label. The font size is fixed because best-fit sizing is turned off.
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
    ''' Wired to the product pie chart, so a period with no quotation details shows "No Data."
    ''' rather than an empty pie.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartFollowUp.InvalidDataReceived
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
    ''' Also fires after the revenue routines set chtRevenue's DataSource to Nothing on a zero
    ''' total.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtRevenue.InvalidDataReceived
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
    ''' Reruns all three fill routines against the current date, so the window and period move
    ''' forward if the day has changed.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub ucPcClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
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

#End Region

    Private Sub ucPieChartFollowUp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucPieChartFollowUp.MouseMove
        Cursor = Cursors.WaitCursor
        Try
            ' Gives the pie chart keyboard focus whenever the mouse moves over it, which takes
            ' focus away from any other control.
            ucPieChartFollowUp.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

End Class
