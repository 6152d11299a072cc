' Provides the personal dashboard form for the logged-in employee (gl_EmpID): a quotation chart,
' form lifecycle handlers, and drill-downs that open lead details in a grid. Both chart fillers
' first build a zero-filled table with one row per period, then run a grouped SUM query and copy
' each result amount into the row with the matching key, so periods without quotations still plot
' as zero. On load the summary labels are cleared and then wp_Fill, wp_CheckViewRights and
' wp_HideControls run in that order. The label double-click handlers act only in the Pro edition.
' Each drill-down builds its SQL with ClsConditionBuilder and passes it to a new frmZoomDetails
' shown inside ow_Main.
Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Charts quotation net amounts per month for the 13 calendar months from the same month last
    ''' year through the current month.
    ''' </summary>
    Private Sub wp_Fill_QuotationChart_Monthly()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblQuotationChart.Text = "Monthly ..."
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto


            Dim lo_CBO As New ClsConditionBuilder

            Dim lo_DtResult As New DataTable
            Dim lo_Dta As New DataTable
            lo_Dta.Columns.Add("Month", GetType(System.String))
            lo_Dta.Columns.Add("Year", GetType(System.String))
            lo_Dta.Columns.Add("MonthYear", GetType(System.String))
            lo_Dta.Columns.Add("Amount", GetType(System.Double))

            ' Snaps the start back one year to the 1st of that month. On the 15th of any month,
            ' the range starts on the 1st of the same month a year earlier, so the whole first
            ' month falls inside the Between filter.
            Dim ldt_InitialDate As Date = Today.AddMonths(-12)
            Dim ll_Month As Integer = ldt_InitialDate.Month
            Dim ll_Year As Integer = ldt_InitialDate.Year
            Dim ll_StDay As Long = CDate(ldt_InitialDate).Date.Day
            ldt_InitialDate = CDate(ll_Year & "/" & ll_Month & "/" & "01")

            Dim ldt_EndDate As Date = Today

            Dim lo_StDate As Date = ldt_InitialDate
            Dim ll_Cnt As Integer
            ' The range 0 To 12 is inclusive, so it makes 13 rows. Row 0 keeps the start month and
            ' each later pass moves one month ahead, so the last row is the current month.
            For ll_Cnt = 0 To 12
                If ll_Cnt > 0 Then
                    lo_StDate = lo_StDate.AddMonths(1)
                End If
                Dim ll_NMonth As Integer = lo_StDate.Month
                Dim lo_Row2 As DataRow
                lo_Row2 = lo_Dta.NewRow
                ' Month and Year are the keys used to match query rows below. They must use the
                ' same three-letter form the SQL produces through ClsFieldParser's MMM format.
                lo_Row2("Month") = MonthName(ll_NMonth, False).Substring(0, 3)
                lo_Row2("Year") = lo_StDate.Year
                ' This is the chart's axis label: three-letter month, a space, and the last two
                ' digits of the four-digit year taken with Substring(2, 2).
                lo_Row2("MonthYear") = MonthName(ll_NMonth, False).Substring(0, 3) & " " & CStr(lo_StDate.Year).Substring(2, 2)
                lo_Row2("Amount") = 0
                lo_Dta.Rows.Add(lo_Row2)
                lo_Row2 = Nothing
            Next

            ' The month is formatted as text in SQL so it can be compared directly with the
            ' skeleton's Month column. The year is kept as a separate key so the same month from
            ' two years stays distinct.
            Dim ls_SQL As String = " SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " as Month,Year(qhDate) as Year," _
                                   & "Sum(QuotationHeader.qhNetAmount) AS [Amount] " _
                                   & "FROM QuotationHeader"

            lo_CBO.BaseQuery = ls_SQL
            ' Restricts totals to the current employee's quotations dated from the start month's
            ' 1st through today.
            lo_CBO.Add("QuotationHeader.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_CBO.Add("QuotationHeader.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_InitialDate, ldt_EndDate, True)

            ' GROUP BY repeats the exact formatted month expression from the SELECT, so each group
            ' matches one selected Month/Year pair.
            ls_SQL = lo_CBO.GetQuery & " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ",Year(qhDate)"

            lo_DtResult = clsDataStore.Access.FillStatement(ls_SQL)
            Dim lo_Row As DataRow
            ' Nested scan: each result row is compared against all 13 skeleton rows and overwrites
            ' the zero amount where month and year both match. Months with no result row keep 0.
            For Each lo_Row In lo_DtResult.Rows
                Dim lo_Row1 As DataRow
                For Each lo_Row1 In lo_Dta.Rows
                    If lo_Row1("Month") = lo_Row("Month") And lo_Row1("Year") = lo_Row("Year") Then
                        lo_Row1("Amount") = lo_Row("Amount")
                    End If
                Next
            Next
            ' The key columns are dropped after matching, leaving MonthYear and Amount as the only
            ' columns bound to the chart.
            lo_Dta.Columns.Remove("Month")
            lo_Dta.Columns.Remove("Year")
            chtOverview.DataSource = lo_Dta
            chtOverview.DataBind()

            ' Assigning the Double sum to a Long rounds it, so a total of 0.4 becomes 0 and the
            ' chart is cleared. When nothing was quoted, the chart gets no data source instead of
            ' a flat zero line.
            Dim ll_GraphAMount As Long : ll_GraphAMount = lo_Dta.Compute("SUM(Amount)", "")
            If ll_GraphAMount = 0 Then chtOverview.DataSource = Nothing

        Catch ex As Exception
            ' Any failure is shown in a message box. The cursor reset sits after the Try block, so
            ' it also runs after a caught exception.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Charts quotation net amounts per day from the 1st of the current month through today.
    ''' </summary>
    Private Sub wp_Fill_QuotationChart_Daily()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblQuotationChart.Text = "Daily ..."
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto

            Dim i As Integer
            Dim lo_CBO As New ClsConditionBuilder

            Dim lo_DtResult As New DataTable
            Dim lo_Dta As New DataTable
            lo_Dta.Columns.Add("Day", GetType(System.String))
            lo_Dta.Columns.Add("Amount", GetType(System.Double))

            ' The range starts on the 1st of the current month and ends today. For example, on the
            ' 10th it covers 10 days.
            Dim ldt_InitialDate As Date = New Date(Now.Year, Now.Month, 1)
            Dim ldt_EndDate As Date = Today.Date
            Dim lo_StDate As Date = ldt_InitialDate
            Dim ll_StDay As Integer = CDate(ldt_InitialDate).Date.Day
            Dim ll_EndDay As Integer = CDate(ldt_EndDate).Date.Day
            Dim ll_Cnt As Integer
            Dim ll_Month As Integer = ldt_InitialDate.Month

            ' The loop starts at day 1 because the start date is always the 1st. The ll_Cnt > 1
            ' test keeps the first row on the start date and moves every later row ahead one day,
            ' so on the 10th the rows are days 1 to 10.
            For ll_Cnt = ll_StDay To ll_EndDay
                If ll_Cnt > 1 Then
                    lo_StDate = lo_StDate.AddDays(1)
                End If
                Dim ll_NDay As Integer = lo_StDate.Day

                Dim lo_Row2 As DataRow
                lo_Row2 = lo_Dta.NewRow
                ' The day number is stored as text so it can be compared with the DATENAME(DAY,
                ' ...) result, which SQL returns as a string.
                lo_Row2("Day") = ll_NDay
                lo_Row2("Amount") = 0
                lo_Dta.Rows.Add(lo_Row2)
                lo_Row2 = Nothing
            Next

            Dim ls_SQL As String = " SELECT DATENAME(DAY,qhDate) as [Day], Sum(QuotationHeader.qhNetAmount) AS [Amount] " _
                                   & "FROM QuotationHeader"

            lo_CBO.BaseQuery = ls_SQL
            lo_CBO.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_CBO.Add("QuotationHeader.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_InitialDate, ldt_EndDate, True)

            ' Rows are grouped by qhDate. The loop below then matches each result's day number to
            ' the skeleton row for that day.
            ls_SQL = lo_CBO.GetQuery & " GROUP BY qhDate "

            lo_DtResult = clsDataStore.Access.FillStatement(ls_SQL)
            Dim lo_Row As DataRow
            ' Result rows are copied into the skeleton by day number. Days with no quotations keep
            ' the 0 written above.
            For Each lo_Row In lo_DtResult.Rows
                Dim lo_Row1 As DataRow
                For Each lo_Row1 In lo_Dta.Rows
                    If lo_Row1("Day") = lo_Row("Day") Then
                        lo_Row1("Amount") = lo_Row("Amount")
                    End If
                Next
            Next

            ' Only the first and last rows get the month abbreviation, for example "1 Mar" and "10
            ' Mar"; days in between show bare numbers. On the 1st there is a single row, so both
            ' tests are true, but the label is appended only once.
            i = 0
            For Each lo_Row1 As DataRow In lo_Dta.Rows
                If i = 0 Or i = lo_Dta.Rows.Count - 1 Then lo_Row1("Day") = lo_Row1("Day") & " " & MonthName(ll_Month, False).Substring(0, 3)
                lo_Row1 = Nothing
                i = i + 1
            Next

            chtOverview.DataSource = lo_Dta
            chtOverview.DataBind()

            ' As in the monthly chart, a total that rounds to zero clears the chart.
            Dim ll_GraphAMount As Long : ll_GraphAMount = lo_Dta.Compute("SUM(Amount)", "")
            If ll_GraphAMount = 0 Then chtOverview.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Required by ITransaction. This form gives it no body.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    ''' <summary>
    ''' Runs gp_SetFormTitle with this form and its caption each time the client area resizes. This
    ''' includes the maximize at the end of Load, which follows Load blanking Me.Text.
    ''' </summary>
    Private Sub frmDash_My_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "My Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Clears the shared objfrmDash_My reference when this form closes, so that variable no longer
    ''' refers to the closed instance.
    ''' </summary>
    Private Sub frmDash_My_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            objfrmDash_My = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation before closing. A form's KeyDown sees keys pressed in child
    ''' controls only when KeyPreview is True.
    ''' </summary>
    Private Sub frmDash_My_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                Dim ll_Msg As Long : ll_Msg = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Msg = MsgBoxResult.Yes Then wp_Close()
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

    ''' <summary>
    ''' Clears the summary labels before filling them, so any value left blank stays empty rather
    ''' than showing designer text. The order that follows matters: wp_Fill first, then the
    ''' view-rights check, then hiding tabs, and finally maximizing, which raises ClientSizeChanged.
    ''' </summary>
    Private Sub frmDash_My_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            lblCurrMonth.Focus()

            lblNewLeads.Text = ""
            lblOpenLeads.Text = ""
            lblWonLeads.Text = ""
            lblLostLeads.Text = ""
            lblCancelLeads.Text = ""
            lblDiscountAmount.Text = ""
            lblQuotCount.Text = ""
            lblDiscountAmount.Text = ""
            lblTaxAmount.Text = ""

            ' Shows the current month as a three-letter month and four-digit year.
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")

            wp_Fill()
            wp_CheckViewRights()
            wp_HideControls()
            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Hides the conversions and closure tabs by key on each load.
    ''' </summary>
    Private Sub wp_HideControls()
        Me.Cursor = Cursors.WaitCursor
        Try

            utcTeamDashboard.Tabs("tbConversions").Visible = False
            utcTeamDashboard.Tabs("tbClosure").Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Routes the exit button through wp_Close, which shares the same error reporting as the
    ''' Escape-key path.
    ''' </summary>
    Private Sub btnLoginExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDashExit.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the full dashboard fill without reloading the form.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This and the following label handlers open a drill-down only when lg_Edition is Pro. In any
    ''' other edition the double-click does nothing.
    ''' </summary>
    Private Sub lblNewLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNewLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_Lead_New()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub lblOpenLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOpenLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_Lead_Open()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblWonLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWonLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_Lead_Won()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblLostLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLostLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_Lead_Lost()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Under the Pro edition this opens the contacted follow-ups drill-down.
    ''' </summary>
    Private Sub lblContactLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_FollowUp_Contacted()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Double-clicking the quotation count opens the quotation drill-down, again only in Pro.
    ''' </summary>
    Private Sub lblQuotLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblQuotCount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case enumEdition.Pro
                    wp_Dash_Quotation()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists the current employee's leads dated within the current month period in a zoom window.
    ''' </summary>
    Private Sub wp_Dash_Lead_New()
        Try

            Dim lo_Cbo As New ClsConditionBuilder
            ' With Option Strict off, the label text is converted to a number before comparing
            ' with 0. An empty or non-numeric label raises a conversion error, which the Catch
            ' below reports.
            If lblNewLeads.Text = 0 Then
                MsgBox("No New Leads.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Dim ldt_MonthStart As Date : Dim ldt_MonthEnd As Date
            ' The two variables receive the period bounds used by the enqDate Between filter
            ' below.
            clsApp.DatePeriod.Current.Month(ldt_MonthStart, ldt_MonthEnd)

            ' Nine parentheses open after FROM and each join closes one, with the Team join left
            ' unparenthesized. Adding a join means adding one more "(" after FROM and a ")" after
            ' that join. Lookup names come from usrChild or sysChild under different aliases, so
            ' each alias must stay unique.
            Dim ls_SQL As String = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " _
                                    & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " _
                                    & " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " _
                                    & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " _
                                    & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " _
                                    & " Source.usrcName AS [Source], EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], Stage.usrcName AS [Lead Stage], " _
                                    & " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " _
                                    & " Enquiry.enqNextFupDate AS [Next Followup Date]," _
                                    & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", "" & 2, ":") & " AS [Next Followup Time]," _
                                    & " Enquiry.enqNextFupRemarks AS [Next Followup Notes], " _
                                    & " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " _
                                    & " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], T1.tName AS [Team]" _
                                    & " FROM (((((((((Enquiry" _
                                    & " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " _
                                    & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " _
                                    & " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " _
                                    & " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " _
                                    & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
                                    & " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " _
                                    & " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " _
                                    & " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" _
                                  & " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)" _
                                  & " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID "
            lo_Cbo.BaseQuery = ls_SQL

            ' Combines the employee filter with the lead date falling inside the current month
            ' period.
            lo_Cbo.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lo_Cbo.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_MonthStart, ldt_MonthEnd, True)

            ls_SQL = lo_Cbo.GetQuery
            ' A fresh frmZoomDetails replaces whatever go_frmZoomDetails referred to before.
            ' Title, query and export permission are set before Show, and MdiParent is set before
            ' Show so the window opens as a child of ow_Main.
            go_frmZoomDetails = New frmZoomDetails
            Dim lo_Str As String = "New Leads"
            go_frmZoomDetails.pTitle = lo_Str
            go_frmZoomDetails.pQuery = ls_SQL
            go_frmZoomDetails.pCanExportToExcel = wb_CanExportToExcel
            go_frmZoomDetails.Focus()
            go_frmZoomDetails.MdiParent = ow_Main
            go_frmZoomDetails.WindowState = FormWindowState.Maximized
            go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every open lead for the current employee in a zoom window.
    ''' </summary>
    Private Sub wp_Dash_Lead_Open()
        Try

            Dim lo_Cbo As New ClsConditionBuilder
            ' Uses the same numeric text check as the new-leads drill-down, so an empty label text
            ' is reported through the Catch.
            If lblOpenLeads.Text = 0 Then
                MsgBox("No Open Leads.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' Open leads are those whose status ID is 0. Unlike new leads, no date filter applies,
            ' so open leads of any date are listed.
            Dim ls_SQL As String = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date]," _
                                    & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " _
                                    & " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " _
                                    & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " _
                                    & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " _
                                    & " Source.usrcName AS [Source], EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], Stage.usrcName AS [Lead Stage], " _
                                    & " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " _
                                    & " Enquiry.enqNextFupDate AS [Next Followup Date]," _
                                    & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", "" & 2, ":") & " AS [Next Followup Time]," _
                                    & " Enquiry.enqNextFupRemarks AS [Next Followup Notes], " _
                                    & " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " _
                                    & " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], T1.tName AS [Team]" _
                                    & " FROM (((((((((Enquiry" _
                                    & " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " _
                                    & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " _
                                    & " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " _
                                    & " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " _
                                    & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
                                    & " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " _
                                    & " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " _
                                    & " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" _
                                  & " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
                                  & " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " _
                                  & " WHERE Enquiry.enqStatus_syscID = 0 "
            lo_Cbo.BaseQuery = ls_SQL
            ' The employee filter is the only condition added to the base query's existing WHERE
            ' clause.
            lo_Cbo.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            ls_SQL = lo_Cbo.GetQuery

            ' Opened the same way as the new-leads window, replacing the shared go_frmZoomDetails
            ' reference.
            go_frmZoomDetails = New frmZoomDetails
            Dim lo_Str As String = "Open Leads"
            go_frmZoomDetails.pTitle = lo_Str
            go_frmZoomDetails.pQuery = ls_SQL
            go_frmZoomDetails.pCanExportToExcel = wb_CanExportToExcel
            go_frmZoomDetails.Focus()
            go_frmZoomDetails.MdiParent = ow_Main
            go_frmZoomDetails.WindowState = FormWindowState.Maximized
            go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


End Class
