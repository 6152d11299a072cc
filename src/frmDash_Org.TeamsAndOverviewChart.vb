' Fills and handles the team dashboard: a grid and a pie chart of quotations per team, and an
' overview chart of quotation net amounts per day of the current month or per month over thirteen
' months. Each fill method builds SQL text, adds a qhDate Between condition through
' ClsConditionBuilder, loads a DataTable with clsDataStore.Access.FillStatement and binds it to a
' control. Label clicks open context menus whose items call these fill methods. The zoom item
' reads back the table bound to the team pie chart and the title the pie fill stored in
' ws_PieChartTitle_Lead. Apart from the constructor, each method catches its own exceptions and
' shows the message in a critical message box.
Imports QuotationTracker.clsApp
Imports ZipHelper.Zip
Imports Infragistics.UltraChart.Resources.Appearance

Partial Public Class frmDash_Org
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so the menus exist before their renderers are set; each
    ''' of the four context menus gets its own ClsToolbarRenderer instance.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        cmsEnquiry.Renderer = New ClsToolbarRenderer
        cmsQuotation.Renderer = New ClsToolbarRenderer
        cmsOverview.Renderer = New ClsToolbarRenderer
        cmsClosure.Renderer = New ClsToolbarRenderer
    End Sub

#Region "Team Dashboard Form Code"

    ''' <summary>
    ''' Fills grdTeams with each active team's quotation count and total net amount, limited to the
    ''' month bounds that DatePeriod.Current.Month places in monthStart and monthEnd.
    ''' </summary>
    Private Sub wp_Fill_Grid_Team()
        Me.Cursor = Cursors.WaitCursor
        Dim monthStart, monthEnd As Date
        Dim conBuilder As New ClsConditionBuilder
        Try
            DatePeriod.Current.Month(monthStart, monthEnd)

            'Get Table Name
            Dim strSQL As String = " SELECT Team.tName AS [Team]," & _
                                                       "Count(QuotationHeader.qhID) As [Count] ," & _
                                                       "Sum(QuotationHeader.qhNetAmount) AS [Value]" & _
                                                        " FROM Team" & _
                                                        " LEFT JOIN QuotationHeader ON Team.tID=QuotationHeader.tID " & _
                                                        " WHERE Team.tIsActive =" & ClsValueParser.BooleanValue(True) & " AND "
            'Build Condition
            conBuilder.BaseQuery = ""
            ' BaseQuery is set to empty just above, so GetQuery yields only the date condition,
            ' which follows the " AND " that ends the WHERE text.
            conBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, monthStart, monthEnd, True)
            ' Teams are ordered by total net amount, largest first, and the SELECT order (Team,
            ' Count, Value) fixes the column indexes used below.
            strSQL = strSQL & conBuilder.GetQuery & "GROUP BY Team.tName ORDER BY Sum(QuotationHeader.qhNetAmount) DESC"

            'Fill Grid
            grdTeams.DataSource = clsDataStore.Access.FillStatement(strSQL)

            ' Columns are addressed by index, so reordering the SELECT would move the 270 width
            ' from the team name to another column.
            grdTeams.DisplayLayout.Bands(0).Columns(0).Width = 270
            grdTeams.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.SizeInPoints = 10
            grdTeams.DisplayLayout.Bands(0).Columns(1).CellAppearance.FontData.SizeInPoints = 10
            grdTeams.DisplayLayout.Bands(0).Columns(2).CellAppearance.FontData.SizeInPoints = 10

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Hides the closure tab, found by its key, between the wait and arrow cursors.
    ''' </summary>
    Private Sub wp_HideControls()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.utcTeamDashboard.Tabs("tbClosure").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds the team pie chart to each team's quotation count in the month from
    ''' DatePeriod.Current.Month, with a constant 0.01 in the [%] column of every row.
    ''' </summary>
    Public Sub wp_Fill_Piechart_Teams()
        Me.Cursor = Cursors.WaitCursor
        Dim monthStart, monthEnd As Date
        Dim conBuilder As New ClsConditionBuilder
        Try
            lblPchartTeams.Text = "Team"
            ' tsmiLeadZoom_Click passes ws_PieChartTitle_Lead as the zoom window's title, so it is
            ' set together with the label.
            ws_PieChartTitle_Lead = "Team"

            DatePeriod.Current.Month(monthStart, monthEnd)
            Dim dt As DataTable
            Dim strSQL As String
            'Get Table Name
            strSQL = " SELECT Team.tName AS [Team]," & _
                      "Count(QuotationHeader.qhID) As [Count]," & _
                      "0.01 AS [%]" & _
                       " FROM Team" & _
                       " LEFT JOIN QuotationHeader ON Team.tID=QuotationHeader.tID "
            'Build Condition
            conBuilder.BaseQuery = strSQL
            ' Here BaseQuery holds the SELECT, so GetQuery returns the whole statement with the
            ' condition; GROUP BY is appended only afterwards so the condition comes before it.
            conBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, monthStart, monthEnd, True)
            strSQL = conBuilder.GetQuery
            'Get dataTable
            strSQL = strSQL & " GROUP BY Team.tName"
            dt = clsDataStore.Access.FillStatement(strSQL)
            ' Every row is checked, so a null Team gets the label in any position.
            gp_LabelNullGroup(dt, "Team", "-NONE-")

            ' The chart keeps this table as its DataSource, and the zoom handler reads it back
            ' from there; clearing the local variables below does not affect that.
            ucPieChartTeams.DataSource = dt
            dt = Nothing
            conBuilder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows quotation net amount per day from day 1 of the current month to today in chtOverview.
    ''' </summary>
    Private Sub wp_Fill_Overview_Daily()
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.lblOverviewChart.Text = "Daily ..."
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            Dim conBuilder As New ClsConditionBuilder
            Dim dt, dt_QuotationHeader As New DataTable
            Dim strSQL As String

            dt.Columns.Add("Day", GetType(String))
            dt.Columns.Add("Amount", GetType(Double))

            Dim dateEndDay, dateStart As Date
            Dim dateDay As Date
            ' The range starts on the 1st, so intStart is always 1 and intEnd is today's day
            ' number.
            dateStart = New DateTime(Now.Year, Now.Month, 1)
            dateEndDay = Today.Date
            dateDay = dateStart
            Dim intStart As Integer = dateStart.Date.Day
            Dim intEnd As Integer = dateEndDay.Date.Day
            Dim intMonth As Integer = dateStart.Month
            Dim count As Integer
            Dim int As Integer

            ' Adds one zero-amount placeholder per elapsed day, so days without quotations still
            ' appear: with today the 15th the loop runs 15 times and adds days "1" to "15".
            ' dateDay already holds day 1, so the date is advanced only after the first pass.
            For count = intStart To intEnd
                If count > 1 Then dateDay = dateDay.AddDays(1)
                int = dateDay.Day
                Dim drRow As DataRow = dt.NewRow
                ' The Integer is stored in a String column, so Day holds text such as "7", the
                ' same form DATENAME(DAY, ...) returns for the match below.
                drRow.Item("Day") = int
                drRow.Item("Amount") = 0
                dt.Rows.Add(drRow)
            Next

            'Get Table Name
            strSQL = " SELECT DATENAME(DAY,qhDate) as [Day]," & _
                                                       " Sum(qhNetAmount) AS [Amount]" & _
                                                        " FROM QuotationHeader"

            conBuilder.BaseQuery = strSQL
            conBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dateStart, dateEndDay, True)
            strSQL = conBuilder.GetQuery & " GROUP BY qhDate "
            dt_QuotationHeader = clsDataStore.Access.FillStatement(strSQL) 'dataTable
            ' Each fetched row is matched by day text against the placeholders, and its Amount
            ' replaces the zero; a fetched day with no placeholder is dropped.
            For Each dr_QuotationHeader As DataRow In dt_QuotationHeader.Rows
                For Each dr As DataRow In dt.Rows
                    If dr("Day") = dr_QuotationHeader("Day") Then
                        dr("Amount") = dr_QuotationHeader("Amount")
                    End If
                Next
            Next
            ' This labelling runs after matching because the appended month text would stop the
            ' day comparison from succeeding.
            Dim i As Integer = 0
            For Each dr As DataRow In dt.Rows
                ' Only the first and last rows get the month abbreviation, e.g. "1 Mar" and "15
                ' Mar"; on the 1st there is a single row, and it is labelled once because both
                ' tests share one If.
                If i = 0 Or i = dt.Rows.Count - 1 Then
                    dr.Item("Day") = dr.Item("Day") & " " & MonthName(intMonth).Substring(0, 3)
                End If
                i = i + 1
            Next
            chtOverview.DataSource = dt
            chtOverview.DataBind()

            ' Compute returns a Double, which is converted to Long, so a total of 0.4, for
            ' example, becomes 0. A zero total unbinds the chart, leaving it without data rather
            ' than showing a row of zeros.
            Dim sumAmount As Long = dt.Compute("SUM(Amount)", "")
            If sumAmount = 0 Then
                chtOverview.DataSource = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows quotation net amount per month, from the same month a year ago through the current
    ''' month, in chtOverview.
    ''' </summary>
    Private Sub wp_Fill_Overview_Monthly()
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.lblOverviewChart.Text = "Monthly ..."
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            Dim conBuilder As New ClsConditionBuilder
            Dim dt, dt_QuotationHeader As New DataTable
            Dim strSQL As String

            dt.Columns.Add("Month", GetType(String))
            dt.Columns.Add("Year", GetType(String))
            dt.Columns.Add("MonthYear", GetType(String))

            dt.Columns.Add("Amount", GetType(Double))

            Dim StartDate As Date
            StartDate = Today.AddMonths(-12)
            Dim intMonth As Integer = StartDate.Month
            Dim intYear As Integer = StartDate.Year
            Dim intDay As Long = StartDate.Date.Day
            ' The date is rebuilt from "year/month/01" text to move it to the first of that month;
            ' the text is converted to a Date using the current culture's parsing.
            StartDate = intYear & "/" & intMonth & "/01"
            Dim EndDate As Date
            EndDate = Today
            Dim dateMonth As Date
            dateMonth = StartDate
            Dim count As Integer
            ' count 0 to 12 gives 13 rows, and the month is advanced only after the first pass.
            ' MonthYear joins the three-letter month to the last two digits of the year, and it is
            ' the label left for the chart.
            For count = 0 To 12
                If count > 0 Then dateMonth = dateMonth.AddMonths(1)
                Dim m As Integer = dateMonth.Month
                Dim drRow As DataRow = dt.NewRow
                drRow.Item("Month") = CStr(MonthName(m)).Substring(0, 3)
                drRow.Item("Year") = dateMonth.Year
                drRow.Item("MonthYear") = CStr(MonthName(m)).Substring(0, 3) & " " & CStr(dateMonth.Year).Substring(2, 2)
                drRow.Item("Amount") = 0
                dt.Rows.Add(drRow)
            Next

            'Get Table Name
            strSQL = " SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " as Month,Year(qhDate) as Year," & _
                                                       "Sum(qhNetAmount) AS [Amount]" & _
                                                        " FROM QuotationHeader"

            conBuilder.BaseQuery = strSQL
            conBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            ' The Month value comes from ClsFieldParser.FormatDateField with format MMM, and a row
            ' matches below only where that text equals the first three letters of MonthName for
            ' the same month.
            strSQL = conBuilder.GetQuery & " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ",Year(qhDate)"
            dt_QuotationHeader = clsDataStore.Access.FillStatement(strSQL) 'dataTable
            For Each dr_QuotationHeader As DataRow In dt_QuotationHeader.Rows
                For Each dr As DataRow In dt.Rows
                    ' Year must match too: the range spans two calendar years, and the first and
                    ' last placeholder rows carry the same month abbreviation.
                    If dr("Month") = dr_QuotationHeader("Month") And dr("Year") = dr_QuotationHeader("Year") Then
                        dr("Amount") = dr_QuotationHeader("Amount")
                    End If
                Next
            Next

            ' Month and Year are needed only for matching; removing them leaves MonthYear and
            ' Amount for the chart to bind.
            dt.Columns.Remove("Month")
            dt.Columns.Remove("Year")

            chtOverview.DataSource = dt
            chtOverview.DataBind()

            ' As in the daily view, the Double total is converted to Long, and a zero total
            ' unbinds the chart.
            Dim sumAmount As Long = dt.Compute("SUM(Amount)", "")
            If sumAmount = 0 Then
                chtOverview.DataSource = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Piechart Events"

    ''' <summary>
    ''' Handles the team pie chart. It replaces the invalid-data message with a centred, dark grey
    ''' "No Data." in fixed 12-point bold; turning off best fit keeps that size from being adjusted.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartTeams.InvalidDataReceived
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
    ''' Gives ucPieChartQuotation the same "No Data." styling as the team pie chart.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartQuotation.InvalidDataReceived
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

    Private Sub lblPchartQuotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPchartQuotation.Click
        Try
            ' The offset (10, 15) is measured from the label's top-left corner, so the menu opens
            ' just inside it.
            cmsQuotation.Show(lblPchartQuotation, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmMISZoom modally with the team pie chart's title and bound table. pCanExportToPng
    ''' takes the value of wb_CanExportToExcel. Dispose follows ShowDialog because a form shown as a
    ''' dialog is not disposed when it closes.
    ''' </summary>
    Private Sub tsmiLeadZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeadZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtBuild As New DataTable
            Dim frmZoomChart As New frmMISZoom
            frmZoomChart.pTitle = ws_PieChartTitle_Lead
            frmZoomChart.pCanExportToPng = wb_CanExportToExcel
            ' This replaces the empty table created above. If DataSource holds something other
            ' than a DataTable, the conversion throws and the Catch reports it.
            dtBuild = ucPieChartTeams.DataSource
            frmZoomChart.pDataTable = dtBuild
            frmZoomChart.ShowDialog()
            frmZoomChart.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Calls wp_Fill_Piechart_QuotType between the wait and arrow cursors.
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

#End Region

#Region "Grid Team Events"

    ''' <summary>
    ''' Gives grdTeams a flat look: rows, active cells, hot-tracked cells, borders and headers all
    ''' use WhiteSmoke like the background. With SelectType None for rows and cells, a click leaves
    ''' nothing highlighted.
    ''' </summary>
    Private Sub wp_FormatGrid_Team()
        Try
            grdTeams.DisplayLayout.Override.DefaultRowHeight = 30
            grdTeams.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            grdTeams.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            grdTeams.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
            grdTeams.DisplayLayout.GroupByBox.Hidden = True
            grdTeams.DisplayLayout.Appearance.BackColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Appearance.ForeColor = Color.Black
            grdTeams.DisplayLayout.Override.RowAppearance.BackColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.WhiteSmoke
            'Sets highlight on row when hovering over row
            grdTeams.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Always
            grdTeams.DisplayLayout.Bands(0).GroupHeadersVisible = False

            grdTeams.DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.ActiveCellAppearance.ForeColor = Color.Black

            'Hide the Borders
            grdTeams.DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.RowAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Character
            grdTeams.DisplayLayout.Override.CellAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.FixedRowAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.FixedCellAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Override.FixedRowCellAppearance.BorderColor = Color.WhiteSmoke

            'Format Header
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = Color.FromArgb(64, 64, 64)
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.SizeInPoints = 10
            grdTeams.DisplayLayout.Bands(0).Override.HeaderAppearance.BorderColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Bands(0).Override.HotTrackCellAppearance.BackColor = Color.WhiteSmoke
            grdTeams.DisplayLayout.Bands(0).Override.HotTrackRowCellAppearance.BackColor = Color.WhiteSmoke

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Team DashBaord Events"

    Private Sub utcTeamDashboard_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcTeamDashboard.SelectedTabChanged
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Factsheet Events"

    ''' <summary>
    ''' Handles chtOverview, which both overview fills leave without data when the total is zero; it
    ''' shows the same "No Data." styling.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtOverview.InvalidDataReceived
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

    Private Sub lblRevenueChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOverviewChart.Click
        Try
            ' Opens the menu whose items switch the overview chart between the daily and monthly
            ' views.
            cmsOverview.Show(lblOverviewChart, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Fill_Overview_Monthly catches its own errors and resets the cursor, so this outer Try
    ''' only covers failures outside it.
    ''' </summary>
    Private Sub tsmiMontlhy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMontlhy.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Overview_Monthly()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Redraws chtOverview with the daily view; the label text set by each fill method shows which
    ''' view is current.
    ''' </summary>
    Private Sub tsmiDaily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDaily.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Overview_Daily()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Closure Events"

    ''' <summary>
    ''' Gives the closure pie chart the same centred, fixed-size "No Data." message as the other
    ''' charts.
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

#End Region

#End Region

End Class
