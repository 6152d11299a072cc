' Drives a single employee's dashboard form, filtering every query on gl_EmpID. On load it blanks
' the summary labels, shows the current month, then runs wp_Fill, wp_CheckViewRights and
' wp_HideControls in that order before maximizing. Context-menu items redraw a pie chart by a
' chosen grouping, or open a frmMISZoom dialog over a chart's bound DataTable.
' wp_Fill_RevenueChart merges per-month revenue into a fixed 13-month table for chtOverview, and
' wp_Fill_Cancel fills the cancelled-lead count and amount labels. Most members catch their own
' exceptions and show them in a message box, so errors stay inside the handler that raised them.
Imports System.Data
Imports System.Drawing
Imports Infragistics.UltraChart.Shared
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmDash_My_Pro
    Inherits System.Windows.Forms.Form

    Implements ITransaction

#Region "Private Declarations"

#End Region

#Region "Controls"

#End Region

#Region "-F O R M   E V E N T S-"

    ''' <summary>
    ''' Clearing the global form reference on close means code that later checks go_frmDash_My_Pro
    ''' finds Nothing instead of a closed form. Every close path reaches here, including Escape and
    ''' the Exit button, since both go through Me.Close.
    ''' </summary>
    Private Sub frmDash_My_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' -------------------
        ' On Closing the Form
        ' -------------------
        Try

            With Me

                go_frmDash_My_Pro = Nothing

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_My_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' ------------------------------------------
        ' Handles the Key Down Event of the frmBase
        ' ------------------------------------------

        Try

            With Me

                ' Only Escape is acted on; every other key falls through the Select with no
                ' effect.
                Select Case e.KeyValue

                    Case Keys.Escape

                        ' MsgBox returns a MsgBoxResult, held here in a Long and compared
                        ' numerically with MsgBoxResult.Yes. Choosing No leaves the form open.
                        Dim dlgResult As Long = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")

                        If dlgResult = MsgBoxResult.Yes Then

                            wp_Close()

                        End If

                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shared close path for the Escape key and the Exit button. Me.Close raises FormClosing, which
    ''' clears the global form reference.
    ''' </summary>
    Private Sub wp_Close()

        ' -------------------------
        ' Closes the Current Window
        ' ------------------------
        Try

            With Me

                Me.Close()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_My_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' -----------------------------------------
        ' Handles the Load Event Of the frmDash_My
        ' -----------------------------------------

        Cursor = Cursors.WaitCursor
        ' The summary labels are blanked before wp_Fill runs, so designer text never shows if
        ' filling fails part way. wp_HideControls runs after the fill and rights check, so the
        ' Closure tab is hidden whatever those steps did to it.
        Try
            With Me
                Me.Icon = My.Resources.ST_Bg_Icon
                .Text = ""
                lblCurrMonth.Focus()

                lblWonLeads.Text = ""
                lblLostLeads.Text = ""
                lblCancelLeads.Text = ""
                lblQuotCount.Text = ""

                ' Shows a three-letter month name followed by the four-digit year for the current
                ' date.
                lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")

                wp_Fill()
                wp_CheckViewRights()
                wp_HideControls()
                .WindowState = FormWindowState.Maximized
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so it returns to the arrow even when loading
        ' fails.
        Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "-M E T H O D S-"

    Private Sub wp_HideControls()

        Cursor = Cursors.WaitCursor
        Try
            ' Looking up a tab by key throws if no tab has that key. The Catch below then reports
            ' it instead of stopping the load.
            Me.utcTeamDashboard.Tabs("tbClosure").Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "-C O N T R O L    E V E N T S-"

    Private Sub btnLoginExit_Click(sender As System.Object, e As System.EventArgs) Handles btnDashExit.Click
        ' ----------------------------
        ' Handles the Exit Button Click
        ' -----------------------------

        Try
            With Me
                wp_Close()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Refresh re-runs the same wp_Fill used at load. It does not repeat the rights check or the
    ''' tab hiding.
    ''' </summary>
    Private Sub picRefresh_Click(sender As System.Object, e As System.EventArgs) Handles picRefresh.Click

        ' ---------------------------------------
        ' Handles the WIn Refresh Button Click
        ' ---------------------------------------

        Try
            With Me
                wp_Fill()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the chart when its bound data cannot be drawn, for example a Nothing DataSource.
    ''' The empty chart gets a centred grey bold "No Data." label, and best-fit sizing is turned off
    ''' so the fixed 12-point font is kept.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartProducts.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Same "No Data." styling as the products chart, applied to the quotation-type pie chart.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartQuotationType.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub ucPieChartClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "P A T C H   C O D E"

    ''' <summary>
    ''' Opens the zoom dialog over the products pie chart's current data, using the lead chart title
    ''' and the form's export right. DirectCast throws if DataSource holds something other than a
    ''' DataTable, and the Catch reports that. A Nothing DataSource is passed through as Nothing.
    ''' </summary>
    Private Sub tsmiLeadZoom_Click(sender As System.Object, e As System.EventArgs) Handles tsmiLeadZoom.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim ldtSource As New DataTable

            Dim lfrmZoom As New frmMISZoom
            lfrmZoom.pTitle = ws_PieChartTitle_Lead
            lfrmZoom.pCanExportToPng = wb_CanExportToExcel


            ldtSource = DirectCast(Me.ucPieChartProducts.DataSource, DataTable)
            lfrmZoom.pDataTable = ldtSource

            ' ShowDialog blocks until the zoom window closes. A form shown modally is not disposed
            ' on close, so Dispose is called explicitly afterwards.
            lfrmZoom.ShowDialog()
            lfrmZoom.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Mirrors the lead zoom, but uses the quotation-type chart's data and the follow-up title.
    ''' </summary>
    Private Sub tsmiFupZoom_Click(sender As System.Object, e As System.EventArgs) Handles tsmiFupZoom.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim ldtSource As New DataTable

            Dim lfrmZoom As New frmMISZoom
            lfrmZoom.pTitle = ws_PieChartTitle_FollowUp
            lfrmZoom.pCanExportToPng = wb_CanExportToExcel

            ldtSource = DirectCast(Me.ucPieChartQuotationType.DataSource, DataTable)
            lfrmZoom.pDataTable = ldtSource

            lfrmZoom.ShowDialog()
            lfrmZoom.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub


#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the two context menus that are given
    ''' the custom toolbar renderer here.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        cmsEnquiry.Renderer = New ClsToolbarRenderer
        cmsFollowUp.Renderer = New ClsToolbarRenderer

    End Sub

    ''' <summary>
    ''' This handler and the menu handlers below each redraw a pie chart grouped a different way by
    ''' calling one wp_Fill_Piechart_ method. The wait cursor is set around the call and reset even
    ''' after an error.
    ''' </summary>
    Private Sub tsmiLeadType_Click(sender As System.Object, e As System.EventArgs) Handles tsmiLeadType.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_LeadType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSource_Click(sender As System.Object, e As System.EventArgs) Handles tsmiSource.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Soruce()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiPriority_Click(sender As System.Object, e As System.EventArgs) Handles tsmiPriority.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Priority()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiStage_Click(sender As System.Object, e As System.EventArgs) Handles tsmiStage.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Stage()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiRegion_Click(sender As System.Object, e As System.EventArgs) Handles tsmiRegion.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Region()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiClosure_Click(sender As System.Object, e As System.EventArgs) Handles tsmiClosure.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Closure()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiWon_Click(sender As System.Object, e As System.EventArgs) Handles tsmiWon.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Won()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiLost_Click(sender As System.Object, e As System.EventArgs) Handles tsmiLost.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Lost()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiCancel_Click(sender As System.Object, e As System.EventArgs) Handles tsmiCancel.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Cancel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds a 13-row month skeleton with zero revenue, queries summed booked amounts per month,
    ''' and copies each result into its matching row. The chart then gets a row for every month,
    ''' including months with no sales.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart()

        Cursor = Cursors.WaitCursor

        Try
            ' The axes are reset to automatic range and label layout on each fill, so the scale
            ' follows the new data.
            chtOverview.Axis.Y.RangeType = AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto


            Dim lobjClsConBuilder As New ClsConditionBuilder

            Dim ldtRevCurrent As New DataTable
            Dim ldtbResult As New DataTable

            ldtbResult.Columns.Add("WonMonth", GetType(String))
            ldtbResult.Columns.Add("WonYear", GetType(String))
            ldtbResult.Columns.Add("WonMonthYear", GetType(String))
            ldtbResult.Columns.Add("Revenue", GetType(Double))

            ' The window starts on the first day of the month twelve months back. If today falls
            ' in month 3 of year Y, ldtThisDate becomes day 1 of month 3 of Y-1, and the query
            ' runs from there up to today.
            Dim ldtThisDate As Date = System.DateTime.Today.AddMonths(-12)

            Dim lintMonth As Integer = ldtThisDate.Month
            Dim lintYear As Integer = ldtThisDate.Year
            Dim lintDay As Long = ldtThisDate.Date.Day

            ldtThisDate = CDate(CStr(lintYear) + "/" + CStr(lintMonth) + "/01")
            Dim ldtRefTo As Date = Today

            Dim ldtThisMonth As Date = ldtThisDate
            Dim lintInctr As Integer = 0

            Dim lintMonthInt As Integer

            ' The counter runs from 0 to 12 inclusive, making thirteen rows: the start month, then
            ' eleven months, then the current month. The first pass does not advance, so row 0 is
            ' the start month itself.
            Do While lintInctr <= 12
                If lintInctr > 0 Then

                    ldtThisMonth = ldtThisMonth.AddMonths(1)

                End If

                lintMonthInt = ldtThisMonth.Month

                Dim ldRowWA As DataRow = ldtbResult.NewRow()
                ' The first three letters of the full month name form the key that must equal the
                ' WonMonth text returned by the query's MMM date formatting. If the two spellings
                ' differ, no row matches and that month stays at zero.
                ldRowWA("WonMonth") = MonthName(lintMonthInt, False).Substring(0, 3)
                ldRowWA("WonYear") = ldtThisMonth.Year
                ' Chart label of month abbreviation, a space and the last two digits of the year,
                ' so year 2023 gives "23".
                ldRowWA("WonMonthYear") = MonthName(lintMonthInt, False).Substring(0, 3) & " " & CStr(ldtThisMonth.Year).Substring(2, 2)
                ldRowWA("Revenue") = 0
                ldtbResult.Rows.Add(ldRowWA)
                ldRowWA = Nothing

                lintInctr = lintInctr + 1
            Loop
            Dim lstrQuery As String

            ' Groups won enquiries by month abbreviation and year, summing enqBookedAmount into
            ' Revenue. The GROUP BY is appended after GetQuery, so it follows the WHERE clause the
            ' builder adds.
            lstrQuery = " SELECT " + ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") + " as WonMonth" _
                     & ",Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"

            lobjClsConBuilder.BaseQuery = lstrQuery

            ' The filters keep only the current employee's enquiries with status ID 1 whose status
            ' date lies between the window start and today.
            lobjClsConBuilder.Add("enq.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lobjClsConBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            lobjClsConBuilder.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldtThisDate, ldtRefTo, True)

            lstrQuery = lobjClsConBuilder.GetQuery

            lstrQuery += " GROUP BY " + ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") + ",Year(enqStatusDate)"

            ldtRevCurrent = clsDataStore.Access.FillStatement(lstrQuery)

            ' Each query row is compared with all 13 skeleton rows. The comparison is late-bound,
            ' so the skeleton's string year is compared by value with the year the query returns.
            ' A month with no query row keeps its zero revenue.
            For Each ldtRow As DataRow In ldtRevCurrent.Rows

                For Each ldtRowWA As DataRow In ldtbResult.Rows

                    If ldtRowWA("WonMonth") = ldtRow("WonMonth") And ldtRowWA("WonYear") = ldtRow("WonYear") Then


                        ldtRowWA("Revenue") = ldtRow("Revenue")

                    End If

                Next

            Next

            ' The helper key columns are removed after merging, leaving WonMonthYear and Revenue
            ' as the only columns bound to the chart.
            ldtbResult.Columns.Remove("WonMonth")
            ldtbResult.Columns.Remove("WonYear")

            chtOverview.DataSource = ldtbResult
            chtOverview.DataBind()
            ' When all thirteen months sum to zero, the DataSource is cleared. The chart then
            ' raises InvalidDataReceived and shows "No Data." instead of an empty axis.
            Dim llngTotal As Long = CLng(ldtbResult.Compute("SUM(Revenue)", ""))
            If llngTotal = 0 Then

                Me.chtOverview.DataSource = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Gives the revenue chart the same centred "No Data." label used by the pie charts.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtOverview.InvalidDataReceived

        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the heading from the selected tab's key. Any other key leaves the previous heading in
    ''' place.
    ''' </summary>
    Private Sub utcTeamDashboard_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcTeamDashboard.SelectedTabChanged
        Try
            Select Case e.Tab.Key

                Case "tbConversions"
                    lblTitleTab.Text = "Conversions"
                Case "tbFollowUps"
                    lblTitleTab.Text = "Follow Ups"
                Case "tbRevenue"
                    lblTitleTab.Text = "Revenue"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs two current-month queries for the current employee over cancelled leads: a count of
    ''' enquiries and the sum of enqAmount. Their results fill the count and amount labels.
    ''' </summary>
    Private Sub wp_Fill_Cancel()
        Cursor = Cursors.WaitCursor
        Try
            Dim llngLost As Long
            Dim llngLostAmount As Long
            Dim ldtCurrMonFromTo(1) As DateTime

            Dim lobjClsConBuilder As New ClsConditionBuilder
            ' Month writes the current month's start and end into the two array slots it is
            ' passed. Both queries then use those slots as the Between bounds.
            clsApp.DatePeriod.Current.Month(ldtCurrMonFromTo(0), ldtCurrMonFromTo(1))
            Dim lstrQuery As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = " & ClsApp.EnquiryStatus.LeadCancel
            lobjClsConBuilder.BaseQuery = lstrQuery
            lobjClsConBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldtCurrMonFromTo(0), ldtCurrMonFromTo(1), True)
            lobjClsConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            lstrQuery = lobjClsConBuilder.GetQuery
            llngLost = clsDataStore.Access.GetSingleValue(lstrQuery)

            lobjClsConBuilder = Nothing

            lobjClsConBuilder = New ClsConditionBuilder

            ' FieldIsNull wraps the SUM with 0, so a month with no cancelled leads returns 0
            ' rather than a null that could not go into the Long.
            lstrQuery = "SELECT " + ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID =  " & ClsApp.EnquiryStatus.LeadCancel
            lobjClsConBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lobjClsConBuilder.BaseQuery = lstrQuery
            lobjClsConBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldtCurrMonFromTo(0), ldtCurrMonFromTo(1), True)
            lstrQuery = lobjClsConBuilder.GetQuery

            llngLostAmount = clsDataStore.Access.GetSingleValue(lstrQuery)

            lblCancelLeads.Text = CStr(llngLost)
            ' Comma grouping follows the culture's group sizes, so with three-digit groups 1234567
            ' shows as "1,234,567". Because every placeholder is "#", a zero amount formats as an
            ' empty label.
            lblCancelAmount.Text = Format(CLng(llngLostAmount), "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the closure pie chart the same centred grey "No Data." label as the other charts.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived(sender As Object, e As ChartDataInvalidEventArgs) Handles ucPcClosure.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

End Class
