' Builds an organisation dashboard form and fills it with lead figures, a revenue chart and a
' lead-products pie. On load it clears the lead-count labels, shows the current month, runs
' wp_Fill and only then reads the export right. The revenue chart first gets one zero row for each
' of thirteen months, ending with the current month, so that months with no matching enquiries
' still appear. Summed booked amounts from a grouped query are then copied onto those rows. Each
' handler catches its own exceptions and shows them in a message box, then restores the arrow
' cursor.
Imports System.Data.SqlClient
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Shared.Styles

Partial Public Class frmDash_Org_Lite
    Inherits System.Windows.Forms.Form

    Private WithEvents chtRevenue As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPcLeadProducts As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPcClosure As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' Runs on every client-size change, including the one caused by maximizing during load, so the
    ''' title is set here rather than in Load.
    ''' </summary>
    Private Sub frmDash_Org_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            BasCommon.gp_SetFormTitle(Me, "Organization Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_CheckViewRights()
        Try
            Dim Lb_CanExportToExcel As Boolean
            ' The flag passed with module id 66 is copied into the form-level wb_CanExportToExcel;
            ' because Load calls this after wp_Fill, the fill routines run before it is set.
            modLogin.wf_CheckModuleRights(66, Lb_CanExportToExcel)
            wb_CanExportToExcel = Lb_CanExportToExcel
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Chart -- Revenue
#Region "Chart_Revenue"
    ''' <summary>
    ''' Shows booked revenue per month across the same thirteen-month window that the zero rows
    ''' cover.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart()
        Me.Cursor = Cursors.WaitCursor
        Try
            chtRevenue.Axis.Y.RangeType = AxisRangeType.Automatic
            chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = AxisLabelLayoutBehaviors.None

            Dim lo_fil As New ClsConditionBuilder
            Dim Ld_FromDate As Date
            Dim ld_Date As Date
            Dim Ld_ToDate As DateTime
            Dim Li_Month As Integer
            Dim Li_year As Integer
            Dim lo_Cht_Dt As New DataTable
            Dim lo_TempDt As New DataTable
            lo_TempDt.Columns.Add("WonMonth", GetType(String))
            lo_TempDt.Columns.Add("WonYear", GetType(String))
            lo_TempDt.Columns.Add("WonMonthYear", GetType(String))
            lo_TempDt.Columns.Add("Revenue", GetType(Double))

            Dim Ll_MaxVal As Long
            Dim Ls_Sql As String
            Dim LineDt As DataRow
            Dim ld_qtrDate As Date

            Dim Ll_CurrDay As Long

            ' Starts from the same day one year back; only its month and year are kept, so a run
            ' on the 15th gives the 1st of that month in the previous year as the lower bound.
            ld_Date = Today.AddMonths(-12)

            Li_Month = ld_Date.Month
            Li_year = ld_Date.Year

            Ll_CurrDay = ld_Date.Date.Day
            Ld_FromDate = CDate(CStr(Li_year) + "/" + CStr(Li_Month) + "/" + "01")
            Ld_ToDate = Today

            Dim Li_Count As Integer
            ld_qtrDate = Ld_FromDate
            ' The range 0 To 12 gives 13 rows: the first uses Ld_FromDate unchanged and each later
            ' row adds one month, so the last row is the current month and the first and last
            ' share a month name but differ in year.
            For Li_Count = 0 To 12
                If Li_Count > 0 Then
                    ld_qtrDate = ld_qtrDate.AddMonths(1)
                End If
                Dim li_qtrmNew As Integer
                li_qtrmNew = ld_qtrDate.Month
                Dim LineDtTemp As DataRow = lo_TempDt.NewRow
                LineDtTemp("WonMonth") = MonthName(li_qtrmNew, False).Substring(0, 3)
                LineDtTemp("WonYear") = ld_qtrDate.Year
                ' The label combines the three-letter month and the last two digits of the year,
                ' which keeps the first and last rows distinct on the chart axis.
                LineDtTemp("WonMonthYear") = MonthName(li_qtrmNew, False).Substring(0, 3) & " " & CStr(ld_qtrDate.Year).Substring(2, 2)
                LineDtTemp("Revenue") = 0
                lo_TempDt.Rows.Add(LineDtTemp)
                LineDtTemp = Nothing
            Next Li_Count

            Ls_Sql = " SELECT " & ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & " as WonMonth,Year(enqStatusDate) as WonYear,Sum(enq.enqBookedAmount) AS [Revenue] FROM Enquiry enq"

            lo_fil.BaseQuery = Ls_Sql
            lo_fil.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
            lo_fil.Add("enq.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Ld_FromDate, Ld_ToDate, True)
            ' GROUP BY is appended after GetQuery so the built conditions come before it, and its
            ' expressions repeat the SELECT's month and year expressions.
            Ls_Sql = lo_fil.GetQuery & " GROUP BY " + ClsFieldParser.FormatDateField("enqStatusDate", ClsFieldParser.dateformat.MMM, "") & ",Year(enqStatusDate)"


            lo_Cht_Dt = clsDataStore.Access.FillStatement(Ls_Sql)
            ' Result rows are matched to seeded rows by month text and year; a result with no
            ' match is ignored and unmatched months keep their zero. The match relies on the
            ' formatted MMM text equalling the first three letters of MonthName.
            For Each LineDtTemp As DataRow In lo_Cht_Dt.Rows
                For Each LineDt In lo_TempDt.Rows
                    If LineDt.Item("WonMonth") = LineDtTemp.Item("WonMonth") And LineDt.Item("WonYear") = LineDtTemp.Item("WonYear") Then
                        LineDt.Item("Revenue") = LineDtTemp("Revenue")
                    End If
                Next LineDt
            Next LineDtTemp
            ' Dropping the match keys leaves only the label and Revenue columns for the chart to
            ' bind to.
            lo_TempDt.Columns.Remove("WonMonth")
            lo_TempDt.Columns.Remove("WonYear")
            chtRevenue.DataSource = lo_TempDt
            chtRevenue.DataBind()
            ' When the thirteen months sum to zero after conversion to Long, the chart is unbound
            ' instead of showing an all-zero series.
            Ll_MaxVal = lo_TempDt.Compute("SUM(Revenue)", "")
            If Ll_MaxVal = 0 Then
                chtRevenue.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    Private Sub frmDash_Org_Bas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Clears the shared form reference so it no longer points at this closing instance.
            ObjectForm.go_frmDash_Org_Lite = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmDash_Org_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Ll_YesNo As Long
        Try
            ' Key value 27 is Escape; Me.Close runs only after a Yes answer.
            If e.KeyValue = 27 Then
                Ll_YesNo = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If Ll_YesNo = MsgBoxResult.Yes Then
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
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            ' The title is left blank here and filled by the ClientSizeChanged handler when the
            ' window is maximized below.
            Me.Text = ""
            lblNewLeads.Text = ""
            lblOpenLeads.Text = ""
            lblWonLeads.Text = ""
            lblLostLeads.Text = ""
            lblPendingLeads.Text = ""
            lblContactLeads.Text = ""
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")
            wp_Fill()
            ''---Check View Rights
            wp_CheckViewRights()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Public so the dashboard can be refreshed from outside. The order is fixed, and an exception
    ''' escaping one call skips every fill after it.
    ''' </summary>
    Public Sub wp_Fill()
        Try
            wp_Fill_New()
            wp_Fill_Open()
            wp_Fill_Won()
            wp_Fill_Lost()
            wp_Fill_FupPending()
            wp_Fill_FupContacted()
            wp_Fill_RevenueChart()
            wp_Fill_Piechart_LeadProducts()
            wp_Fill_Piechart_Closure()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Fill_Piechart_LeadProducts()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Fil As New ClsConditionBuilder
        Dim ldt_fDate As Date
        Dim ldt_tDate As Date
        Try
            ' The current month's start and end dates come back through the two arguments and
            ' bound enqDate below.
            clsApp.DatePeriod.Current.Month(ldt_fDate, ldt_tDate)
            ' Every row gets the constant 0.01 in the [%] column. The left joins keep enquiry
            ' lines even when their product has no match.
            Dim str As String = " SELECT prod.prodName AS [Product],SUM(ep.epQuantity) AS [SUM], 0.01 AS [%] FROM (EnquiryProduct as ep " & " LEFT JOIN Product as prod ON ep.prodID = prod.prodID)  LEFT JOIN Enquiry as enq ON enq.enqID=ep.enqID "
            lo_Fil.BaseQuery = str
            lo_Fil.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_fDate, ldt_tDate, True)
            str = lo_Fil.GetQuery
            str = str + " GROUP BY prod.prodName"
            Dim lo_Dt As DataTable = clsDataStore.Access.FillStatement(str)

            If lo_Dt.Rows.Count > 0 Then
                ' Enquiry lines whose product has no Product row group under a null name. Every
                ' row is checked and relabelled.
                gp_LabelNullGroup(lo_Dt, "Product", " - No-Product - ")
            End If

            ucPcLeadProducts.DataSource = lo_Dt
            ' Clearing the locals does not affect the chart, which still holds the table through
            ' DataSource.
            lo_Dt = Nothing
            lo_Fil = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
