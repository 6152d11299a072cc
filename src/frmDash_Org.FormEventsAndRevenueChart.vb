' Supplies the organization dashboard's form behaviour: it resets the title on resize, clears
' objfrmDash_Org on close, reads export rights, styles the employee grid and fills the revenue
' chart. Both chart fillers work the same way. They pre-fill a DataTable with one zero-revenue row
' per month or day, run a grouped SUM over Enquiry rows built with ClsConditionBuilder, copy
' matching totals into those rows and bind the table to chtOverview. Pre-filling keeps periods
' with no revenue on the axis. Every method catches its exceptions and shows them in a message
' box.
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinToolTip
Partial Public Class frmDash_Org
    Inherits System.Windows.Forms.Form

#Region " Private Variables "
    ''The WithEvents keyword can be applied in the declaration of a variable that
    ''holds a reference to an instance of a class. This specifies that the class
    ''instance can raise events. You use the Event statement to define the events
    ''that the class can raise.
    Private WithEvents ucPieChartProducts As UltraChart

#End Region

#Region "Form Events "
    Private Sub frmDash_Org_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        ' Runs on every client size change, so the title is set again each time the window is
        ' resized.
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Organization Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmDash_Org_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Drops the reference held in objfrmDash_Org so it no longer points at this form once
            ' it closes.
            objfrmDash_Org = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_CheckViewRights()
        Try
            Dim haverights As Boolean
            ' Starts False so Excel export stays off unless the rights check below sets the flag.
            haverights = False
            wf_CheckModuleRights(66, haverights)

            wb_CanExportToExcel = haverights

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_FormatGrid_Employee()
        Try
            With grdEmployee
                .DisplayLayout.Override.DefaultRowHeight = 30

                'set click action
                .DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
                ' Clicks act as row select, but with both selection types set to None no row or
                ' cell ends up selected.
                .DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
                .DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
                .DisplayLayout.GroupByBox.Hidden = True

                'set appearance defaults
                .DisplayLayout.Appearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.Appearance.ForeColor = Color.Black
                ' Every background and border below is WhiteSmoke, so active, hot-tracked and
                ' fixed rows look the same as ordinary rows.
                .DisplayLayout.Override.RowAppearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.CellHottrackInvalidationStyle = CellHottrackInvalidationStyle.Always
                .DisplayLayout.Bands(0).GroupHeadersVisible = False

                'set active cell/row appearance
                .DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.Override.ActiveCellAppearance.ForeColor = Color.Black

                'set row/cell border color
                .DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke
                .DisplayLayout.Override.RowAppearance.BorderColor = Color.WhiteSmoke

                'set default texttrimming
                .DisplayLayout.Override.CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Character

                'Fixed Border Color
                .DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke
                .DisplayLayout.Override.FixedRowAppearance.BorderColor = Color.WhiteSmoke
                .DisplayLayout.Override.FixedCellAppearance.BorderColor = Color.WhiteSmoke
                .DisplayLayout.Override.FixedRowCellAppearance.BorderColor = Color.WhiteSmoke


                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = Color.FromArgb(64, 64, 64)
                .DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.SizeInPoints = 10
                .DisplayLayout.Bands(0).Override.HeaderAppearance.BorderColor = Color.WhiteSmoke

                'set cell appearance
                .DisplayLayout.Bands(0).Override.HotTrackCellAppearance.BackColor = Color.WhiteSmoke
                .DisplayLayout.Bands(0).Override.HotTrackRowCellAppearance.BackColor = Color.WhiteSmoke

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Resets the cursor even though this method never sets a wait cursor, so a caller's wait
        ' cursor is cleared here.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_RevenueChart_Monthly()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblOverviewChart.Text = "Monthly ..."
            chtOverview.Axis.Y.RangeType = AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto

            Dim objQuerBuilder As New ClsConditionBuilder
            Dim objDTData As New DataTable
            Dim objDTChart As New DataTable
            Dim objDRChart As DataRow
            ' WonMonth and WonYear are only match keys for the query rows; WonMonthYear is the
            ' label kept for the chart.
            objDTChart.Columns.Add("WonMonth", GetType(System.String))
            objDTChart.Columns.Add("WonYear", GetType(System.String))
            objDTChart.Columns.Add("WonMonthYear", GetType(System.String))
            objDTChart.Columns.Add("Revenue", GetType(System.Double))

            ' Goes back twelve months and then snaps to day 1, so the range covers whole months up
            ' to today.
            Dim dtStartDate As Date = Today.AddMonths(-12)
            Dim strStartMonth As Integer = dtStartDate.Month
            Dim strStartYear As Integer = dtStartDate.Year
            Dim strStartDay As Long = dtStartDate.Date.Day


            ' Rebuilds the date as year/month/01 text and converts it, giving the first day of
            ' that month.
            dtStartDate = CType((strStartYear & "/" & strStartMonth & "/01"), Date)

            Dim dtToday As Date = Today


            Dim dtCurrentDate As Date = dtStartDate
            Dim i As Integer = 0
            Dim intWonMonth As Integer
            ' Runs for i = 0 to 12, giving 13 buckets: the start month, the eleven after it and
            ' the current month. The month only advances from the second pass on, so bucket 0 is
            ' the start month itself.
            Do While i <= 12
                If i > 0 Then : dtCurrentDate = dtCurrentDate.AddMonths(1) : End If
                intWonMonth = dtCurrentDate.Month
                objDRChart = objDTChart.NewRow
                objDRChart.Item("WonMonth") = (MonthName(intWonMonth, False)).Substring(0, 3)
                objDRChart.Item("WonYear") = dtCurrentDate.Year
                ' The label is the three-letter month name, a space and the last two digits of the
                ' year, e.g. "Mar" and a year ending 23 give "Mar 23".
                objDRChart.Item("WonMonthYear") = (MonthName(intWonMonth, False)).Substring(0, 3) & " " & (dtCurrentDate.Year).ToString.Substring(2, 2)
                objDRChart.Item("Revenue") = 0
                objDTChart.Rows.Add(objDRChart) : objDRChart = Nothing
                i = i + 1
            Loop

            Dim strSQL As String

            strSQL = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue]" & _
                     " FROM Enquiry enq"
            objQuerBuilder.BaseQuery = strSQL
            ' Keeps only enquiries whose status ID equals 1 and whose status date falls between
            ' the first of the start month and today.
            objQuerBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            objQuerBuilder.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtStartDate, dtToday, True)

            ' GROUP BY is appended after GetQuery so it follows the WHERE clause the builder
            ' produced, and it groups on the same month expression and year that the SELECT
            ' returns.
            strSQL = objQuerBuilder.GetQuery & " GROUP BY " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"
            objDTData = clsDataStore.Access.FillStatement(strSQL)
            For Each objDRData As DataRow In objDTData.Rows
                For Each objDRChart In objDTChart.Rows
                    ' Matching needs both month name and year, because the 13 buckets hold the
                    ' same month twice, once for each year. Months with no query row keep their
                    ' zero revenue.
                    If objDRChart.Item("WonMonth") = objDRData.Item("WonMonth") And objDRChart.Item("WonYear") = objDRData.Item("WonYear") Then
                        objDRChart.Item("Revenue") = objDRData.Item("Revenue")
                    End If
                Next
            Next
            ' Removing the key columns leaves only the label and Revenue columns in the table that
            ' is bound to the chart.
            objDTChart.Columns.Remove("WonMonth")
            objDTChart.Columns.Remove("WonYear")

            chtOverview.DataSource = objDTChart
            chtOverview.DataBind()

            Dim lngTotalRevunue As Long = CType(objDTChart.Compute("SUM(Revenue)", ""), Long)
            ' When every bucket is zero the data source is cleared after binding, so the chart
            ' holds no data source instead of a row of zero values.
            If lngTotalRevunue = 0 Then chtOverview.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_RevenueChart_Daily()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblOverviewChart.Text = "Daily ..."
            chtOverview.Axis.Y.RangeType = AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto

            Dim objQuerBuilder As New ClsConditionBuilder
            Dim objDTData As New DataTable
            Dim objDTChart As New DataTable
            Dim objDRChart As DataRow
            objDTChart.Columns.Add("WonDay", GetType(System.String))
            objDTChart.Columns.Add("Revenue", GetType(System.Double))

            ' Starts on the first of the current month and ends today, so the chart covers
            ' month-to-date only.
            Dim dtStartDate As Date = New Date(Now.Year, Now.Month, 1)
            Dim dtCurrentDate As Date


            Dim dtEndDate As Date = Today.Date
            dtCurrentDate = dtStartDate

            Dim strStartDay As Integer = dtStartDate.Date.Day
            Dim intEndDay As Integer = dtEndDate.Date.Day
            Dim intCurrentMonth As Integer = dtStartDate.Month
            Dim i As Integer = strStartDay
            Dim intWonDay As Integer
            ' i counts from 1 to today's day number, so on the 15th there are 15 rows. The date
            ' only advances when i > 1, which keeps day 1 as the first row.
            Do While i <= intEndDay
                If i > 1 Then : dtCurrentDate = dtCurrentDate.AddDays(1) : End If
                intWonDay = dtCurrentDate.Day
                objDRChart = objDTChart.NewRow
                ' WonDay is stored as text, e.g. "7", so it can be compared with the DATENAME(DAY,
                ' ...) value from the query.
                objDRChart.Item("WonDay") = intWonDay
                objDRChart.Item("Revenue") = 0
                objDTChart.Rows.Add(objDRChart) : objDRChart = Nothing
                i = i + 1
            Loop

            Dim strSQL As String

            strSQL = " SELECT DATENAME(DAY,enqStatusDate) as [WonDay], Sum(enq.enqBookedAmount) AS [Revenue]" & _
                     " FROM Enquiry enq"
            objQuerBuilder.BaseQuery = strSQL
            objQuerBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            objQuerBuilder.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtStartDate, dtEndDate, True)

            ' Groups on the full enqStatusDate rather than the day name. The loop below copies
            ' each returned row's revenue into the bucket with the same day number.
            strSQL = objQuerBuilder.GetQuery & " GROUP BY enqStatusDate "
            objDTData = clsDataStore.Access.FillStatement(strSQL)
            For Each objDRData As DataRow In objDTData.Rows
                For Each objDRChart In objDTChart.Rows
                    If objDRChart.Item("WonDay") = objDRData.Item("WonDay") Then
                        objDRChart.Item("Revenue") = objDRData.Item("Revenue")
                    End If
                Next
            Next

            Dim intC As Integer = 0
            For Each objDR As DataRow In objDTChart.Rows
                ' Adds the month abbreviation to the first and last labels only, e.g. "1 Mar" and
                ' "15 Mar", leaving the middle days as bare numbers. On day 1 there is a single
                ' row, and it is suffixed once because both conditions hold in one statement.
                If (intC = 0) Or (intC = objDTChart.Rows.Count - 1) Then objDR.Item("WonDay") = objDR.Item("WonDay") & " " & MonthName(intCurrentMonth, False).Substring(0, 3)
                objDR = Nothing
                intC = intC + 1
            Next

            chtOverview.DataSource = objDTChart
            chtOverview.DataBind()

            ' Sums the Revenue column and converts it to Long; a zero total clears the data source
            ' in the same way as the monthly chart.
            Dim lngTotalRevunue As Long = CType(objDTChart.Compute("SUM(Revenue)", ""), Long)
            If lngTotalRevunue = 0 Then chtOverview.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Key Events"
    ''' <summary>
    ''' Handles KeyDown
    ''' </summary>
    ''' <param name="sender">object sender</param>
    ''' <param name="e">System.Windows.Forms.KeyEventArgs e</param>
    ''' <remarks></remarks>
    Private Sub frmDash_Org_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Holds the MsgBox result, which is compared with MsgBoxResult.Yes to decide whether to
        ' close.
        Dim intResponse As Long
        Try
            ''pressing key down of escape character closes the current screen with 
            ''asking for confirmation if certain actions are being pending
            If e.KeyValue = System.Windows.Forms.Keys.Escape Then
                ' As a form-level KeyDown handler this only fires when the form has focus or
                ' KeyPreview is on. Answering No leaves the form open.
                intResponse = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If intResponse = MsgBoxResult.Yes Then wp_Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#End Region

End Class
