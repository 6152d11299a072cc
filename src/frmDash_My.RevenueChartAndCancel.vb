' Fills the dashboard's overview chart with booked revenue, either for the thirteen calendar
' months up to today or for each day of the current month, and shows the current month's cancelled
' enquiries as a count, an amount and a drill-down list. It also fills a lead pie chart with
' product quantities. Menu and label handlers wrap the fill routines with a wait cursor and an
' error message box. Every query is built the same way: a base SELECT goes into
' ClsConditionBuilder, conditions are added, and GetQuery gives the text for clsDataStore.Access.
' All queries filter on gl_EmpID. The cancel drill-down reads the count that wp_Fill_Cancel wrote
' into lblCancelLeads.
Imports Infragistics.UltraChart.Shared.Events

Imports System.Math

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Mapping

Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Misc
Imports Infragistics.UltraChart.Data.SQLProvider
Imports Infragistics.UltraChart.Data.XMLProvider

Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Pie chart"



#Region "Pie Chart Closure"
#Region "Pie Chart Closure - tsmi"

    ''' <summary>
    ''' Each menu handler in this region reloads the closure pie chart with one breakdown. The
    ''' cursor is reset after the Try block, so it returns to the arrow even when the fill routine
    ''' throws.
    ''' </summary>
    Private Sub tsmiQuotationType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuotationType.Click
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
#End Region


#End Region
#End Region


    ''' <summary>
    ''' Builds a template row for every month in the window, each with revenue 0, and then copies in
    ''' the grouped sums from the database. Months with no sales still appear as zero bars instead
    ''' of being left out of the axis.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart_Monthly()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblQuotationChart.Text = "Monthly ..."
            ' Resets the Y range and the label layout of both axes to their first enum value
            ' before each rebind, so settings from another view don't carry over.
            chtOverview.Axis.Y.RangeType = 0
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = 0
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = 0

            Dim lo_PeriodFrom As DateTime
            Dim lo_PeriodTo As DateTime
            Dim li_ThisMonth As DateTime
            Dim lo_Condition As New ClsConditionBuilder
            Dim ls_query As String
            Dim lo_Datatable As New DataTable
            Dim lo_DatatableAll As New DataTable
            Dim lo_DatatableAllRow As DataRow
            Dim li_WonMonth As Integer
            Dim li_WonYear As Integer
            Dim ll_WonDay As Long

            lo_DatatableAll.Columns.Add("WonMonth", GetType(String))
            lo_DatatableAll.Columns.Add("WonYear", GetType(String))
            lo_DatatableAll.Columns.Add("WonMonthYear", GetType(String))
            lo_DatatableAll.Columns.Add("Revenue", GetType(Double))

            ' Goes back one year and then snaps to the 1st of that month. If today is the 15th of
            ' March, the start becomes the 1st of March a year earlier, and the window runs up to
            ' today.
            lo_PeriodFrom = Today.AddMonths(-12)
            li_WonMonth = lo_PeriodFrom.Month
            li_WonYear = lo_PeriodFrom.Year
            ll_WonDay = lo_PeriodFrom.Date.Day
            lo_PeriodFrom = CDate(li_WonYear & "/" & li_WonMonth & "/" & "01")

            lo_PeriodTo = Today

            li_ThisMonth = lo_PeriodFrom
            ' Runs from 0 to 12 inclusive, so it makes 13 rows. In the March example these are
            ' that earlier March through the current March. The first pass keeps the start month,
            ' and each later pass moves on one month.
            For i As Integer = 0 To 12
                If i > 0 Then
                    li_ThisMonth = li_ThisMonth.AddMonths(1)
                End If
                li_WonMonth = li_ThisMonth.Month

                lo_DatatableAllRow = lo_DatatableAll.NewRow
                lo_DatatableAllRow("WonMonth") = MonthName(li_WonMonth, False).Substring(0, 3)
                lo_DatatableAllRow("WonYear") = li_ThisMonth.Year
                ' Builds the axis label from the three-letter month, a space and the last two
                ' digits of the year. This column is what the chart shows after the key columns
                ' are removed.
                lo_DatatableAllRow("WonMonthYear") = MonthName(li_WonMonth, False).Substring(0, 3) & " " & CStr(li_ThisMonth.Year).Substring(2, 2)
                lo_DatatableAllRow("Revenue") = 0
                lo_DatatableAll.Rows.Add(lo_DatatableAllRow)
                lo_DatatableAllRow = Nothing
            Next

            ' Groups the booked amounts by three-letter month and by year. The month text comes
            ' from FormatDateField, so it has to match the MonthName abbreviation for the copy
            ' loop below to pair the rows.
            ls_query = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"

            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("enq.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_Condition.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            ' The Between range starts on the 1st of the first template month. This keeps the
            ' partial month a year ago whole rather than cutting it at today's day number.
            lo_Condition.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_PeriodFrom, lo_PeriodTo, True)
            ls_query = lo_Condition.GetQuery & " GROUP BY " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"
            lo_Datatable = clsDataStore.Access.FillStatement(ls_query)

            ' Pairs each database row with the template row that has the same month text and year.
            ' A database row that matches no template row is dropped.
            For Each lo_tempRow1 As DataRow In lo_Datatable.Rows
                For Each lo_tempRow As DataRow In lo_DatatableAll.Rows
                    If lo_tempRow("WonMonth") = lo_tempRow1("WonMonth") And lo_tempRow("WonYear") = lo_tempRow1("WonYear") Then
                        lo_tempRow("Revenue") = lo_tempRow1("Revenue")
                    End If
                Next
            Next

            ' Removes the key columns so that the bound table holds only the text label and the
            ' numeric Revenue column.
            lo_DatatableAll.Columns.Remove("WonMonth")
            lo_DatatableAll.Columns.Remove("WonYear")

            chtOverview.DataSource = lo_DatatableAll
            chtOverview.DataBind()

            ' If the thirteen months total zero, the data source is cleared instead of drawing a
            ' chart of empty bars. The InvalidDataReceived handler below sets the text shown for
            ' missing data.
            Dim Sum As Long = lo_DatatableAll.Compute("SUM(Revenue)", "")

            If Sum = 0 Then
                chtOverview.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the daily version of the revenue chart: one row for each day from the 1st of the
    ''' current month to today, each starting at zero and then filled from the grouped query.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart_Daily()
        Me.Cursor = Cursors.WaitCursor
        Try

            lblQuotationChart.Text = "Daily ..."
            chtOverview.Axis.Y.RangeType = 0
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = 0
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = 0


            Dim li_cntr As Integer
            Dim lo_PeriodFrom As DateTime
            Dim lo_PeriodTo As DateTime
            Dim lo_Condition As New ClsConditionBuilder
            Dim ls_query As String
            Dim lo_Datatable As New DataTable
            Dim lo_DatatableAll As New DataTable
            Dim lo_DatatableAllRow As DataRow
            Dim ll_MonthFrom As Integer
            Dim ll_MonthTo As Integer
            Dim ll_CurrentMonth As Integer
            Dim ll_Day As Integer
            Dim ll_CurrentDay As DateTime
            Dim ll_CurrentMonth1 As Integer

            lo_DatatableAll.Columns.Add("WonDay", GetType(String))
            lo_DatatableAll.Columns.Add("Revenue", GetType(Double))


            ' The window starts on the 1st of the current month and ends on today's date.
            lo_PeriodFrom = New DateTime(Now.Year, Now.Month, 1)
            lo_PeriodTo = Today.Date
            ll_CurrentDay = lo_PeriodFrom

            ll_MonthFrom = lo_PeriodFrom.Date.Day
            ll_MonthTo = lo_PeriodTo.Date.Day
            ll_CurrentMonth = lo_PeriodFrom.Month

            ' Runs from day 1 to today's day number, so on the 5th it makes rows 1 to 5. The date
            ' moves on one day for each pass after the first, and only its day number is stored in
            ' WonDay.
            For ll_Day = ll_MonthFrom To ll_MonthTo
                If ll_Day > 1 Then
                    ll_CurrentDay = ll_CurrentDay.AddDays(1)
                End If
                ll_CurrentMonth1 = ll_CurrentDay.Day

                lo_DatatableAllRow = lo_DatatableAll.NewRow

                lo_DatatableAllRow("WonDay") = ll_CurrentMonth1
                lo_DatatableAllRow("Revenue") = 0
                lo_DatatableAll.Rows.Add(lo_DatatableAllRow)
                lo_DatatableAllRow = Nothing

            Next

            ' DATENAME(DAY) gives the day number as text, such as 5 without a leading zero, so it
            ' can be compared with the WonDay strings written above. The rows are grouped by the
            ' status date value itself.
            ls_query = " SELECT DATENAME(DAY,enqStatusDate) as [WonDay], Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"
            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_Condition.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            lo_Condition.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_PeriodFrom, lo_PeriodTo, True)
            ls_query = lo_Condition.GetQuery() & " GROUP BY enqStatusDate "
            lo_Datatable = clsDataStore.Access.FillStatement(ls_query)

            ' Copies each returned day total onto the template row with the same day number. The
            ' value is assigned, not added, so if the same day comes back in several rows, the
            ' last one wins.
            For Each lo_tempRow1 As DataRow In lo_Datatable.Rows
                For Each lo_tempRow As DataRow In lo_DatatableAll.Rows
                    If lo_tempRow("WonDay") = lo_tempRow1("WonDay") Then
                        lo_tempRow("Revenue") = lo_tempRow1("Revenue")
                    End If
                Next
            Next


            ' Adds the month abbreviation to the first and last day labels only, so the axis reads
            ' like 1 Mar through 5 Mar. On the 1st there is just one row, and it is changed once
            ' because the counter is 0 for it.
            li_cntr = 0
            For Each lo_tempRow As DataRow In lo_DatatableAll.Rows
                If li_cntr = 0 Or li_cntr = lo_DatatableAll.Rows.Count - 1 Then
                    lo_tempRow("WonDay") = lo_tempRow("WonDay") & " " & MonthName(ll_CurrentMonth, False).Substring(0, 3)
                End If
                lo_tempRow = Nothing
                li_cntr = li_cntr + 1
            Next


            chtOverview.DataSource = lo_DatatableAll
            chtOverview.DataBind()

            ' A zero total for the month clears the data source, in the same way as the monthly
            ' view.
            Dim Sum As Long = lo_DatatableAll.Compute("SUM(Revenue)", "")

            If Sum = 0 Then
                chtOverview.DataSource = Nothing
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Replaces the chart's text for missing data with a centered, dark-gray, bold 12-point label.
    ''' Turning off FontSizeBestFit keeps that size instead of letting the chart scale the font.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs) Handles chtOverview.InvalidDataReceived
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


    Private Sub utcTeamDashboard_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcTeamDashboard.SelectedTabChanged
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Switches the overview chart to the monthly quotation view. The cursor is reset outside the
    ''' Try block, so it also returns after a failure.
    ''' </summary>
    Private Sub tsmiMontlhy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMontlhy.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_QuotationChart_Monthly()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiDaily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDaily.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_QuotationChart_Daily()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Opens the overview context menu 10 pixels right of and 15 pixels below the label's top-left
    ''' corner, so clicking the chart caption works as the menu button.
    ''' </summary>
    Private Sub lblRevenueChart_Click(sender As System.Object, e As System.EventArgs) Handles lblQuotationChart.Click
        Try
            cmsOverview.Show(lblQuotationChart, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same missing-data styling for the closure pie chart as for the overview chart.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPcClosure.InvalidDataReceived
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
    ''' Counts the current month's enquiries with status 3 for this employee and totals their
    ''' amounts, then writes both values to the dashboard labels.
    ''' </summary>
    Private Sub wp_Fill_Cancel()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_cancel_leads As Long
            Dim ll_cancel_amount As Long
            Dim lo_Condition As New ClsConditionBuilder
            Dim ls_query As String
            Dim lo_PeriodFrom As DateTime
            Dim lo_PeriodTo As DateTime

            ' Fills both dates by reference with the bounds of the current month. The same call
            ' appears in wp_Dash_Lead_Cancel, so the count here and the drill-down list cover the
            ' same period.
            clsApp.DatePeriod.Current.Month(lo_PeriodFrom, lo_PeriodTo)

            ' The base query already has its own WHERE clause for status 3, and the builder adds
            ' the date range and the employee condition to it.
            ls_query = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = " & 3
            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_PeriodFrom, lo_PeriodTo, True)
            lo_Condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ls_query = lo_Condition.GetQuery
            ll_cancel_leads = clsDataStore.Access.GetSingleValue(ls_query)

            lo_Condition = Nothing
            ' A new builder is used so that conditions from the count query aren't added again to
            ' the amount query.
            lo_Condition = New ClsConditionBuilder


            ' FieldIsNull wraps the SUM so that a month with no cancellations gives 0 instead of
            ' NULL. This keeps the assignment to a Long from failing.
            ls_query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID =  " & 3
            lo_Condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_PeriodFrom, lo_PeriodTo, True)
            ls_query = lo_Condition.GetQuery
            ' Putting the result into a Long rounds any fractional total to a whole number.
            ll_cancel_amount = clsDataStore.Access.GetSingleValue(ls_query)

            lblCancelLeads.Text = ll_cancel_leads
            ' Every placeholder in the format is #, so a total of 0 is shown as an empty string.
            ' The commas only turn on group separators; the culture's group sizes decide where
            ' they go.
            lblCancelAmount.Text = Format(ll_cancel_amount, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Cancel - Pie Chart"
    ''' <summary>
    ''' Opens the closure chart's context menu at the same 10, 15 offset from the caption label.
    ''' </summary>
    Private Sub lblPchartClosure_Click(sender As System.Object, e As System.EventArgs) Handles lblPchartClosure.Click
        Try
            cmsClosure.Show(lblPchartClosure, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the closure pie chart's current data in a modal zoom window. The chart's DataSource is
    ''' cast to a DataTable, so any other kind of source throws and is reported by the Catch.
    ''' </summary>
    Private Sub tsmiClosureZoom_Click(sender As System.Object, e As System.EventArgs) Handles tsmiClosureZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_Datatable As New DataTable
            Dim lo_form As New frmMISZoom

            lo_form.pTitle = ws_PieChartTitle_Closure
            ' The Excel export permission also controls whether the zoom window can export to PNG.
            lo_form.pCanExportToPng = Me.wb_CanExportToExcel
            lo_Datatable = ucPcClosure.DataSource
            lo_form.pDataTable = lo_Datatable
            lo_form.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after it returns.
            lo_form.Dispose()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' A double-click opens the cancel list only when lg_Edition is 5. Any other edition value does
    ''' nothing.
    ''' </summary>
    Private Sub lblCancelLeads_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancelLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 5
                    wp_Dash_Lead_Cancel()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Shows a maximized MDI child window that lists the current month's status-3 enquiries for
    ''' this employee, using the same filters as the count in wp_Fill_Cancel.
    ''' </summary>
    Private Sub wp_Dash_Lead_Cancel()
        Try
            Dim lo_Condition As New ClsConditionBuilder
            Dim ls_query As String
            Dim lo_PeriodFrom As DateTime
            Dim lo_PeriodTo As DateTime

            ' Reads the count that wp_Fill_Cancel wrote into the label. A count of zero stops with
            ' a message. Text that can't be read as a number throws and ends in the Catch.
            If lblCancelLeads.Text = 0 Then
                MsgBox("No Cancel Leads.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            clsApp.DatePeriod.Current.Month(lo_PeriodFrom, lo_PeriodTo)

            ' usrChild is joined four times under different aliases (reason, region, customer type
            ' and source), and each join looks up a different code column. LEFT JOINs keep an
            ' enquiry even when a lookup, its customer, its employee or its team is missing. The
            ' parentheses nest the joins one pair at a time.
            ls_query = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                      ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
                      " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                      " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address], " & _
                      " Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No], Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], " & _
                      "  CusType.usrcName AS [Customer Type],source.usrcName AS [Source], sysChild.syscName AS Closure, " & _
                      " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Cancel Date],enqRefferredby AS [Referred By], " & _
                      " Enquiry.enqStatusRemarks AS [Cancel Notes], enqAmount AS [Amount], Region.usrcName AS Region, " & _
                      " Employee.empName AS [Assigned To],T1.tName AS [Team] " & _
                      " FROM (((((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                      " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                      " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                      " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                      " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                      " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
                      " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
                      " WHERE Enquiry.enqStatus_syscID = 3 "
            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_Condition.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_PeriodFrom, lo_PeriodTo, True)
            ls_query = lo_Condition.GetQuery

            ' Stores the new window in go_frmZoomDetails, which replaces any earlier reference.
            ' The window gets the finished query through pQuery and is made a child of ow_Main
            ' before it is shown.
            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                .pTitle = "Cancel Leads"
                .pQuery = ls_query
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#Region "Lead - Products"
    ''' <summary>
    ''' Fills the lead pie chart with the total quantity ordered for each product on enquiries dated
    ''' in the current month, so the slices measure units and not amounts.
    ''' </summary>
    Private Sub wp_Fill_Piechart_LeadProducts()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Condition As New ClsConditionBuilder
        Try

            Dim ldt_PeriodFrom As DateTime
            Dim ldt_PeriodTo As DateTime
            lblPchartLead.Text = "Products ..."
            ' Sets the caption and the stored title together, so the title stays in step with the
            ' data now bound to the chart.
            ws_PieChartTitle_Lead = "Products"
            clsApp.DatePeriod.Current.Month(ldt_PeriodFrom, ldt_PeriodTo)

            ' Every row carries a constant 0.01 in the [%] column.
            Dim ls_query As String = " SELECT prod.prodName AS [Product],SUM(ep.epQuantity) AS [SUM], 0.01 AS [%]" & _
            " FROM (EnquiryProduct as ep " & _
            " LEFT JOIN Product as prod ON ep.prodID = prod.prodID) " & _
            " LEFT JOIN Enquiry as enq ON enq.enqID=ep.enqID "
            lo_Condition.BaseQuery = ls_query
            lo_Condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_PeriodFrom, ldt_PeriodTo, True)
            lo_Condition.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, (gl_EmpID), Nothing, True)
            ls_query = lo_Condition.GetQuery()
            ' GROUP BY comes after GetQuery so that it follows the WHERE conditions the builder
            ' added.
            ls_query &= " GROUP BY prod.prodName"

            Dim ldt_table As DataTable = clsDataStore.Access.FillStatement(ls_query)
            ' The LEFT JOIN to Product leaves the name NULL when a line's product has no match.
            ' Such lines group into one row, which gets a caption here in any position.
            If ldt_table.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_table, "Product", " - No-Product - ")
            End If

            ucPieChartLead.DataSource = ldt_table
            ' Clearing the local variable only drops this reference. The chart keeps the table it
            ' was given.
            ldt_table = Nothing
            lo_Condition = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads the lead pie chart with the product breakdown and resets the cursor even when the
    ''' fill fails.
    ''' </summary>
    Private Sub tsmiProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProducts.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_LeadProducts()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region


End Class
