Partial Public Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

#Region "Form & GUI"

    ''' <summary>
    ''' Styles grdEmployee with a flat WhiteSmoke look. The Load handler calls it before wp_Fill, so
    ''' the layout is set before data arrives. If any setting throws, a message box shows the error
    ''' and the rest of the block is skipped.
    ''' </summary>
    Private Sub wp_FormatGrid()
        Try
            grdEmployee.DisplayLayout.Override.DefaultRowHeight = 30
            ' A cell click acts on the whole row. The None select types below stop rows and cells
            ' from entering a selected state, so a click never leaves a highlighted selection.
            grdEmployee.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            grdEmployee.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            grdEmployee.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
            grdEmployee.DisplayLayout.GroupByBox.Hidden = True

            ' The layout, row, active row and active cell backgrounds all use WhiteSmoke, so the
            ' active row is drawn the same as every other row.
            grdEmployee.DisplayLayout.Appearance.BackColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Appearance.ForeColor = Color.Black
            grdEmployee.DisplayLayout.Override.RowAppearance.BackColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.WhiteSmoke
            ' Hot-tracking never invalidates cells, and the hot-track appearances further down
            ' also use WhiteSmoke, so moving the mouse over the grid changes nothing visible.
            grdEmployee.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Never

            grdEmployee.DisplayLayout.Bands(0).GroupHeadersVisible = False

            grdEmployee.DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Override.ActiveCellAppearance.ForeColor = Color.Black

            'to set border color to white.
            grdEmployee.DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke
            ' Border colors match the background, which hides the grid lines. The cell border is
            ' set twice with the same value, once before and once after the trimming setting.
            grdEmployee.DisplayLayout.Override.RowAppearance.BorderColor = Color.WhiteSmoke
            ' Text that is too long for its cell is cut at a character boundary.
            grdEmployee.DisplayLayout.Override.CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Character
            grdEmployee.DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke

            ' Fixed rows and fixed cells get the same hidden borders as ordinary ones.
            grdEmployee.DisplayLayout.Override.FixedRowAppearance.BorderColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Override.FixedCellAppearance.BorderColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Override.FixedRowCellAppearance.BorderColor = Color.WhiteSmoke

            'Header
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = Color.WhiteSmoke
            ' With the gradient off, the header is a solid WhiteSmoke band with dark grey, bold,
            ' 10 pt text.
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.SizeInPoints = 10
            grdEmployee.DisplayLayout.Bands(0).Override.HeaderAppearance.BorderColor = Color.WhiteSmoke

            grdEmployee.DisplayLayout.Bands(0).Override.HotTrackCellAppearance.BackColor = Color.WhiteSmoke
            grdEmployee.DisplayLayout.Bands(0).Override.HotTrackRowCellAppearance.BackColor = Color.WhiteSmoke
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The arrow cursor is set whether or not the Try failed, because the Catch does not
        ' rethrow.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds a 13-row month table that runs from twelve months back through the current month. It
    ''' then fills in booked revenue per month from the database and binds the table to chtOverview.
    ''' Months with no revenue keep zero, so the axis still shows every month.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Automatic Y range and automatic label layout let the chart scale to whatever revenue
            ' totals come back.
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto

            Dim cls As New ClsConditionBuilder
            Dim dt As New DataTable
            Dim dtMonthYear As New DataTable
            ' WonMonth and WonYear serve only as match keys for the query rows. They are dropped
            ' before binding, which leaves WonMonthYear as the label column and Revenue as the
            ' value.
            dtMonthYear.Columns.Add("WonMonth", GetType(String))
            dtMonthYear.Columns.Add("WonYear", GetType(String))
            dtMonthYear.Columns.Add("WonMonthYear", GetType(String))
            dtMonthYear.Columns.Add("Revenue", GetType(Double))

            Dim curDate As New Date
            ' The date steps back twelve months. The assignment below then moves it to day 1 of
            ' that month, because the string "year/month/01" is converted implicitly to a Date.
            ' For example, if today is in month 7, the start is day 1 of month 7 of the previous
            ' year.
            curDate = Today.AddMonths(-12)
            Dim lf_Month As Integer = curDate.Month
            Dim lf_Year As Integer = curDate.Year
            Dim lf_Day As Long = curDate.Date.Day
            curDate = CStr(lf_Year) & "/" & CStr(lf_Month) & "/" & "01"
            ' The window ends at Today, so the current month is counted only up to today.
            Dim lt_Dt As DateTime = Today
            Dim tmpDate As New Date
            tmpDate = curDate
            Dim lp_I As Integer = 0
            Dim tmpMonth As Integer
            Do
                ' The first pass keeps the start month and each later pass adds one month. The
                ' loop stops once lp_I exceeds 12, so it runs for lp_I 0 through 12 and makes 13
                ' rows. A start in month 7 gives months 7 to 12 of the previous year, then months
                ' 1 to 7 of this year.
                If lp_I > 0 Then tmpDate = tmpDate.AddMonths(1)
                tmpMonth = tmpDate.Month
                Dim drREC As DataRow = dtMonthYear.NewRow
                ' MonthName with False returns the full month name, and the first three characters
                ' give the short form: "September" becomes "Sep".
                drREC.Item("WonMonth") = MonthName(tmpMonth, False).Substring(0, 3)
                drREC.Item("WonYear") = tmpDate.Year
                ' The label joins the short month with the last two digits of the year.
                ' Substring(2, 2) on a four-digit year takes its third and fourth digits.
                drREC.Item("WonMonthYear") = MonthName(tmpMonth, False).Substring(0, 3) & " " & CStr(tmpDate.Year).Substring(2, 2)
                ' Zero is the default, so months that the query does not return still plot.
                drREC.Item("Revenue") = 0
                dtMonthYear.Rows.Add(drREC)
                drREC = Nothing
                lp_I += 1
            Loop Until lp_I > 12

            ' The query sums enqBookedAmount grouped by the formatted month name and the year of
            ' enqStatusDate. ClsFieldParser formats the month text so it can be compared with
            ' WonMonth in the table above.
            Dim lf_SQL As String = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"
            cls.BaseQuery = lf_SQL
            ' Only enquiries whose enqStatus_syscID equals 1 are summed.
            cls.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            ' The status date must fall between day 1 of the start month and today, which is the
            ' same span the 13 rows cover.
            cls.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, curDate, lt_Dt, True)

            lf_SQL = cls.GetQuery
            ' GROUP BY is appended after GetQuery so that the builder's conditions come before it.
            ' It repeats the month expression used in the SELECT.
            lf_SQL += " GROUP BY " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"

            dt = clsDataStore.Access.FillStatement(lf_SQL)
            ' Each query row is compared with each of the 13 month rows. A month row takes the
            ' revenue only when both the month text and the year compare equal. A query row whose
            ' month text differs from the MonthName short form matches no month row, and its
            ' revenue does not appear on the chart.
            For Each drSQL As DataRow In dt.Rows
                'Following loop puts data returned by SQL statement to datatable that contains all months (even without any data)
                For Each drMON As DataRow In dtMonthYear.Rows
                    If drMON.Item("WonMonth") = drSQL.Item("WonMonth") And drMON.Item("WonYear") = drSQL.Item("WonYear") Then
                        drMON.Item("Revenue") = drSQL.Item("Revenue")
                    End If
                Next
            Next
            ' Once the merge is done the key columns are removed, leaving a string label column
            ' and a Double value column for the chart.
            dtMonthYear.Columns.Remove("WonMonth") : dtMonthYear.Columns.Remove("WonYear")
            chtOverview.DataSource = dtMonthYear
            chtOverview.DataBind()

            ' Compute returns the column total as an Object, which is converted to Long here; a
            ' total of 0.5 or less also becomes 0. When the total is zero, the data source is
            ' cleared, and the InvalidDataReceived handler for chtOverview then shows its "No
            ' Data." label.
            Dim TotalRevenue As Long = dtMonthYear.Compute("SUM(Revenue)", "")
            If TotalRevenue = 0 Then chtOverview.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A KeyValue of 27 is the Escape key. Pressing it asks for confirmation before the form
    ''' closes.
    ''' </summary>
    Private Sub frmDash_Org_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim lp_Answer As Long
        Try
            If e.KeyValue = 27 Then
                ' MsgBox returns the button that was pressed. Only Yes leads to wp_Close; any
                ' other answer leaves the form open.
                lp_Answer = MsgBox("Do you wish to close the window ?", vbQuestion + vbYesNo, "QuotationTracker")
                If lp_Answer = vbYes Then wp_Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Wraps Me.Close so that an exception from closing is shown in a message box and does not
    ''' reach the key handler.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Load runs in a set order: grid formatting, then the data fill, then the view-rights check,
    ''' then maximizing. wp_FormatGrid comes before wp_Fill, so grdEmployee is styled before it is
    ''' filled.
    ''' </summary>
    Private Sub frmDash_Org_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            ' The window title and the quotation count label start out blank.
            Me.Text = ""
            lblQuotCount.Text = ""

            ' The "MMM yyyy" format shows today's short month name and four-digit year.
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")

            wp_FormatGrid()
            wp_Fill()
            wp_CheckViewRights()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is restored even after a failure, because the Catch reports the error and
        ' carries on.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Fill Me"
    ''' <summary>
    ''' Fills the dashboard sections in a fixed order. All the calls share one Try, so an exception
    ''' that escapes one of them skips every later call and is reported once.
    ''' </summary>
    Sub wp_Fill()
        Try
            wp_Fill_Quotation()
            wp_Fill_Piechart_QuotType()
            wp_Fill_Piechart_Employee()
            wp_Fill_Grid_Employee()

            wp_Fill_Piechart_Products()
            wp_Fill_Piechart_Customers()

            wp_Fill_OverviewChart()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Counts this month's enquiries by lead type and binds the result to ucPieChartProducts. This
    ''' method and the eight after it all write the same label, the same title field and the same
    ''' chart, so whichever runs last decides what the chart shows.
    ''' </summary>
    Private Sub wp_Fill_Piechart_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Lead Type"
            ' ws_PieChartTitle_Lead holds the name of the grouping currently shown in the shared
            ' pie chart.
            ws_PieChartTitle_Lead = "Lead Type"

            ' Both dates are passed in unset and come back as the current month's bounds. They
            ' have to be filled before the condition that uses them is added.
            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            ' Every row carries the constant 0.01 in the [%] column; the query does not compute
            ' shares. The LEFT JOIN keeps enquiries that have no lead type. Their names are null,
            ' and SQL groups them into one row.
            Dim lf_SQL As String = " SELECT usrChild.usrcName AS [Lead Type]," & _
                                          "Count(Enquiry.enqID) AS [Count], " & _
                                          "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                  " LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID "

            cls.BaseQuery = lf_SQL
            ' Filters on the enquiry date, enqDate, so that only enquiries dated in the current
            ' month are counted.
            cls.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            ' GROUP BY is appended after GetQuery so that the date condition comes before it.
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            ' Only the first row is checked for a null name. The null group gets the readable
            ' label only when it is returned first. An empty table is bound unchanged.
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Lead Type") = True Then dt.Rows.Item(0).Item("Lead Type") = " - No-Lead-Type - "
            End If

            ucPieChartProducts.DataSource = dt
            ' Setting the locals to Nothing drops only these references; the chart still holds the
            ' bound table through its DataSource.
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same query pattern as the lead-type pie, but groups by the region linked through
    ''' enqRegion_usrcID. It uses the same month bounds and the same enqDate filter.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Region()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Region"
            ws_PieChartTitle_Lead = "Region"

            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = " SELECT usrChild.usrcName AS [Region]," & _
                                          "Count(Enquiry.enqID) AS [Count], " & _
                                          "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                  " LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID "

            cls.BaseQuery = lf_SQL
            cls.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                ' As with lead type, the "No-Region" label is applied only when the null group is
                ' the first row returned.
                If dt.Rows.Item(0).IsNull("Region") = True Then dt.Rows.Item(0).Item("Region") = " - No-Region - "
            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same pattern, grouped by the source linked through enqSource_usrcID. The result
    ''' replaces whatever the shared pie chart held before.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Soruce()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Source"

            ws_PieChartTitle_Lead = "Source"


            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = " SELECT usrChild.usrcName AS [Source]," & _
                                          "Count(Enquiry.enqID) AS [Count], " & _
                                          "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                  " LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID "

            cls.BaseQuery = lf_SQL
            cls.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Source") = True Then dt.Rows.Item(0).Item("Source") = " - No-Source - "

            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same pattern, grouped by the priority linked through enqPriority_usrcID, over
    ''' enquiries dated in the current month.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Priority()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Priority"

            ws_PieChartTitle_Lead = "Priority"

            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = " SELECT usrChild.usrcName AS [Priority]," & _
                                          "Count(Enquiry.enqID) AS [Count], " & _
                                          "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                  " LEFT JOIN usrChild ON Enquiry.enqPriority_usrcID = usrChild.usrcID "

            cls.BaseQuery = lf_SQL
            cls.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)

            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Priority") = True Then dt.Rows.Item(0).Item("Priority") = " - No-Priority - "
            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same pattern, grouped by the stage linked through enqStage_usrcID, over enquiries
    ''' dated in the current month.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Stage()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Stage"
            ws_PieChartTitle_Lead = "Stage"
            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = " SELECT usrChild.usrcName AS [Stage]," & _
                                          "Count(Enquiry.enqID) AS [Count], " & _
                                          "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                  " LEFT JOIN usrChild ON Enquiry.enqStage_usrcID = usrChild.usrcID "

            cls.BaseQuery = lf_SQL
            cls.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Stage") = True Then dt.Rows.Item(0).Item("Stage") = " - No-Stage - "
            End If
            ucPieChartProducts.DataSource = dt

            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts enquiries by status name from sysChild. It filters on enqStatusDate rather than
    ''' enqDate, so it counts enquiries whose status date falls in the current month.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Closure()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Closure"
            ws_PieChartTitle_Lead = "Closure"
            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            ' The fixed WHERE keeps only statuses whose syscID is greater than enStatus.Open. The
            ' builder's date condition is added to the query after it.
            Dim lf_SQL As String = "SELECT " & _
                                            "sysChild.syscName AS [Status]," & _
                                            "Count(Enquiry.enqID) AS [Count], " & _
                                            "0.01 AS [%]" & _
                                    " FROM Enquiry" & _
                               " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID " & _
                                    " WHERE sysChild.syscID > " & enStatus.Open & " "

            cls.BaseQuery = lf_SQL
            cls.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery

            lf_SQL += " GROUP BY sysChild.syscName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Status") = True Then dt.Rows.Item(0).Item("Status") = " - No-Status - "
            End If
            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts enquiries with status enStatus.Won by reason, linked through enqReason_usrcID. The
    ''' Lost and Cancel methods join the same reason column and differ only in the status value in
    ''' the WHERE.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Won()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Won"

            ws_PieChartTitle_Lead = "Won"

            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = "SELECT " & _
                                   "usrChild.usrcName AS [Won Reason]," & _
                                   "Count(Enquiry.enqID) AS [Count], " & _
                                   "0.01 AS [%]" & _
                                   " FROM Enquiry" & _
                                   " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                                   " WHERE Enquiry.enqStatus_syscID=" & enStatus.Won

            cls.BaseQuery = lf_SQL
            ' Won enquiries are dated by enqStatusDate, so the counts cover enquiries whose status
            ' date falls in the current month.
            cls.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Won Reason") = True Then dt.Rows.Item(0).Item("Won Reason") = " - No-Won-Reason - "
            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same pattern as Won, but the WHERE keeps status enStatus.Lost and the reasons are
    ''' labelled as lost reasons.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Lost()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Lost"

            ws_PieChartTitle_Lead = "Lost"

            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = "SELECT " & _
                                     "usrChild.usrcName AS [Lost Reason]," & _
                                     "Count(Enquiry.enqID) AS [Count], " & _
                                     "0.01 AS [%]" & _
                                     " FROM Enquiry" & _
                                     " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                                     " WHERE Enquiry.enqStatus_syscID=" & enStatus.Lost

            cls.BaseQuery = lf_SQL
            cls.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Lost Reason") = True Then dt.Rows.Item(0).Item("Lost Reason") = " - No-Lost-Reason - "
            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Uses the same pattern as Won, but the WHERE keeps status enStatus.Cancelled. As in every pie
    ''' method here, the table is bound to ucPieChartProducts even when it is empty.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Cancel()
        Me.Cursor = Cursors.WaitCursor
        Dim lf_From, lf_To As DateTime
        Dim cls As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Cancel"

            ws_PieChartTitle_Lead = "Cancel"

            clsApp.DatePeriod.Current.Month(lf_From, lf_To)

            Dim dt As DataTable
            Dim lf_SQL As String = "SELECT " & _
                                     "usrChild.usrcName AS [Cancel Reason]," & _
                                     "Count(Enquiry.enqID) AS [Count], " & _
                                     "0.01 AS [%]" & _
                                     " FROM Enquiry" & _
                                     " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                                     " WHERE Enquiry.enqStatus_syscID=" & enStatus.Cancelled

            cls.BaseQuery = lf_SQL
            cls.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lf_From, lf_To, True)
            lf_SQL = cls.GetQuery
            lf_SQL += " GROUP BY usrChild.usrcName"
            dt = clsDataStore.Access.FillStatement(lf_SQL)
            If dt.Rows.Count > 0 Then
                If dt.Rows.Item(0).IsNull("Cancel Reason") = True Then dt.Rows.Item(0).Item("Cancel Reason") = " - No-Cancel-Reason - "
            End If

            ucPieChartProducts.DataSource = dt
            dt = Nothing : cls = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
