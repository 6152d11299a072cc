' Runs the organization dashboard form's lifecycle events and builds a thirteen-month revenue
' chart. On load, the form blanks the lead count labels, shows the current month, calls wp_Fill
' and then wp_CheckViewRights, and maximizes itself. wp_Fill_RevenueChart first builds a table
' with one zero-revenue row per month. It then sums booked amounts for enquiries with status id 1
' over the same span, copies each sum into the row with the matching month and year, and binds the
' result to chtRevenue. Each handler shows any exception in a message box instead of letting it
' escape. Pressing Escape asks before closing, and closing clears go_frmDash_Org_Bas.
#Region " Imports "

Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events

#End Region

Partial Public Class frmDash_Org_Bas
    Inherits System.Windows.Forms.Form

    Private WithEvents chtRevenue As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPieChartLead As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPcClosure As Infragistics.Win.UltraWinChart.UltraChart

#Region " Events "

    ''' <summary>
    ''' Resizing re-applies the form title through gp_SetFormTitle, with a wait cursor shown while
    ''' it runs.
    ''' </summary>
    Private Sub frmDash_Org_ClientSizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Organization Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmDash_Org_Bas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Clears the shared reference to this form as it closes.
            go_frmDash_Org_Bas = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_Org_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_EscPressed As Long
        Try
            ' Key value 27 is the Escape key.
            If e.KeyValue = 27 Then
                ' The MsgBoxResult is held in a Long and compared with vbYes, so only a Yes answer
                ' closes the form.
                ll_EscPressed = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_EscPressed = vbYes Then Call wp_Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_Org_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.Resources.ST_Bg_Icon
            Me.Text = ""
            lblNewLeads.Text = ""
            lblOpenLeads.Text = ""
            lblWonLeads.Text = ""
            lblLostLeads.Text = ""
            lblPendingLeads.Text = ""
            lblContactLeads.Text = ""
            lblCancelLeads.Text = ""
            ' Shows the three-letter month and four-digit year; the month name follows the current
            ' culture.
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")

            ' The form is filled before the rights check, so wb_CanExportToExcel is set only after
            ' the data is loaded.
            Call wp_Fill()
            Call wp_CheckViewRights()

            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Modualr level variable declaration"
#End Region

#Region "Function & Procedure Declaration"

    Private Sub wp_CheckViewRights()
        Try
            Dim lb_ViewRight As Boolean
            lb_ViewRight = Nothing

            ' The rights result for module 66 is read through lb_ViewRight and copied into the
            ' export flag.
            Call wf_CheckModuleRights(66, lb_ViewRight)
            wb_CanExportToExcel = lb_ViewRight

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Fill_RevenueChart()
        Me.Cursor = Cursors.WaitCursor
        Try
            chtRevenue.Axis.Y.RangeType = AxisRangeType.Automatic
            DirectCast(chtRevenue.Axis.Y.Labels.SeriesLabels, AxisLabelAppearanceBase).Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None
            DirectCast(chtRevenue.Axis.X.Labels.SeriesLabels, AxisLabelAppearanceBase).Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.None

            Dim lo_Conditions As ClsConditionBuilder = New ClsConditionBuilder
            Dim ls_SQL As String
            Dim ll_Date As Long
            Dim ldt_REv As DataTable = New DataTable
            Dim ldt_Cust As DataTable = New DataTable
            ldt_Cust.Columns.Add("WonMonth", GetType(String))
            ldt_Cust.Columns.Add("WonYear", GetType(String))
            ldt_Cust.Columns.Add("WonMonthYear", GetType(String))
            ldt_Cust.Columns.Add("Revenue", GetType(Double))

            Dim ln_MonthsCount As Integer
            ' The window starts twelve months before today; the next lines move it to the first
            ' day of that month.
            Dim ldt_CreationDate As Date = Today.AddMonths(-12)
            Dim ln_Month As Integer = ldt_CreationDate.Month
            Dim ln_Year As Integer = ldt_CreationDate.Year
            ll_Date = ldt_CreationDate.Date.Day

            ' The string in the form year/month/01 is converted implicitly to a Date.
            ldt_CreationDate = ln_Year & "/" & ln_Month & "/01"
            Dim ldt_ToDate As Date = Today
            Dim ldt_DashDate As Date = ldt_CreationDate
            Dim ln_CustomerMonth As Integer
            Dim lrow_DataToDisplay As DataRow
            Dim lrow_Table As DataRow

            ' The loop runs 0 To 12 and so makes 13 rows. If today is in month 5, the rows run
            ' from month 5 of last year to month 5 of this year.
            For ln_MonthsCount = 0 To 12
                If ln_MonthsCount > 0 Then ldt_DashDate = ldt_DashDate.AddMonths(1)
                ln_CustomerMonth = ldt_DashDate.Month
                lrow_Table = ldt_Cust.NewRow
                lrow_Table("WonMonth") = MonthName(ln_CustomerMonth, False).Substring(0, 3)
                lrow_Table("WonYear") = ldt_DashDate.Year
                ' The chart label joins the three-letter month and a two-digit year; month 1 of
                ' 2023 gives "Jan 23".
                lrow_Table("WonMonthYear") = MonthName(ln_CustomerMonth, False).Substring(0, 3) + " " + CStr(ldt_DashDate.Year).Substring(2, 2)
                ' Starting at zero keeps months with no won enquiries on the chart.
                lrow_Table("Revenue") = 0
                ldt_Cust.Rows.Add(lrow_Table)
                lrow_Table = Nothing
            Next

            'Get Total Enquiry Amount
            ls_SQL = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"
            lo_Conditions.BaseQuery = ls_SQL

            ' Only enquiries with status id 1 are counted, and only when their status date falls
            ' between the window start and today.
            lo_Conditions.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            lo_Conditions.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_CreationDate, ldt_ToDate, True)
            ' Groups by the same formatted month and year that the table's WonMonth and WonYear
            ' hold, so the rows can be matched.
            ls_SQL = lo_Conditions.GetQuery & " GROUP BY " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"
            ldt_REv = clsDataStore.Access.FillStatement(ls_SQL)

            For Each lrow_DataToDisplay In ldt_REv.Rows
                For Each lrow_Table In ldt_Cust.Rows
                    ' A match needs FormatDateField to give the same text as MonthName's first
                    ' three letters; a month that doesn't match stays at zero.
                    If lrow_Table("WonMonth") = lrow_DataToDisplay("WonMonth") And lrow_Table("WonYear") = lrow_DataToDisplay("WonYear") Then
                        lrow_Table("Revenue") = lrow_DataToDisplay("Revenue")
                    End If
                Next
            Next
            'showing chart and changes for Sales Won By Month

            ldt_Cust.Columns.Remove("WonMonth")
            ' Removing the helper key columns leaves only the WonMonthYear label and Revenue for
            ' the chart to plot.
            ldt_Cust.Columns.Remove("WonYear")

            chtRevenue.DataSource = ldt_Cust
            chtRevenue.DataBind()

            ' If the thirteen months sum to zero, the data source is removed and the chart shows
            ' no bars.
            Dim ln_Value As Long = ldt_Cust.Compute("SUM(Revenue)", "")

            If ln_Value = 0 Then
                chtRevenue.DataSource = Nothing
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wraps Me.Close so that an exception raised while closing is shown in a message box.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region


End Class
