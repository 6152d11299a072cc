' Code-behind for a dashboard form that keeps a title label in step with the selected tab and
' fills a product pie chart from the current month's enquiries. Three chart handlers each replace
' the chart's invalid-data message with the same centred grey bold "No Data." text. Every handler
' catches its own exceptions and shows them in a critical message box.
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Core.Primitives

Partial Public Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each known tab key sets its own title; any other key leaves the label's previous text
    ''' unchanged.
    ''' </summary>
    Private Sub utcTeamDashboard_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcTeamDashboard.SelectedTabChanged
        Try
            Select Case e.Tab.Key
                Case "tbConversions"
                    Me.lblTitleTab.Text = "Conversions"
                Case "tbFollowUps"
                    Me.lblTitleTab.Text = "Follow Ups"
                Case "tbTopPerformer"
                    Me.lblTitleTab.Text = "Top Performer"
                Case "tbRevenue"
                    Me.lblTitleTab.Text = "Revenue"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Handles chtOverview's event; the text and style set on e replace the chart's default message
    ''' when its data is rejected.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtOverview.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning off best fit keeps the fixed 12-point bold font instead of letting the chart
            ' rescale it.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Handles ucPcCustomers with the same "No Data." styling.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPcCustomers.InvalidDataReceived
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

#Region "Top Overview "

    ''' <summary>
    ''' Totals enquiry product quantities per product name for the current month and binds the
    ''' result to ucPieChartProducts.
    ''' </summary>
    Private Sub wp_Fill_Piechart_LeadProducts()
        Me.Cursor = Cursors.WaitCursor

        Dim _dtStartdt As Date, _dtEndDt As Date

        Dim cb_Condition As New ClsConditionBuilder
        Try
            ' Both dates are only ever set by this call, so the query's date range is exactly the
            ' period it returns.
            clsApp.DatePeriod.Current.Month(_dtStartdt, _dtEndDt)
            Dim dta As DataTable
            Dim mQuery As String

            '---- LEAD
            mQuery = " SELECT prod.prodName AS [Product]," & _
                "SUM(ep.epQuantity) AS [SUM], 0.01 AS [%] " & _
                "FROM (EnquiryProduct as ep " & _
                " LEFT JOIN Product as prod ON ep.prodID = prod.prodID) " & _
                " LEFT JOIN Enquiry as enq ON enq.enqID=ep.enqID "

            ' The base query has no WHERE clause; the builder appends the enqDate range condition
            ' to it.
            cb_Condition.BaseQuery = mQuery
            'Between dates
            cb_Condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _dtStartdt, _dtEndDt, True)
            mQuery = cb_Condition.GetQuery

            ' GROUP BY is added only after GetQuery so that it follows the appended condition.
            ' Because of the LEFT JOINs, products with no matching Product row share one null
            ' prodName group.
            mQuery += " GROUP BY prod.prodName"
            dta = clsDataStore.Access.FillStatement(mQuery)
            ' This guard skips the relabel when the month has no enquiries. An empty
            ' table is still bound below.
            If dta.Rows.Count > 0 Then
                'if any null value obtained
                gp_LabelNullGroup(dta, "Product", " - No-Product - ")
            End If
            ucPieChartProducts.DataSource = dta
            ' The chart keeps the bound table, so clearing the local variable does not empty the
            ' chart.
            dta = Nothing

            cb_Condition = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This reset sits outside the Try, so the arrow cursor returns even after an error has
        ' been shown.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ucPieChartEmployees_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartEmployees.InvalidDataReceived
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

End Class
