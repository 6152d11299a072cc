' Each handler here runs one dashboard routine that fills a top-ten pie chart (by product, brand
' or customer) or a discount or tax total, and every handler follows the same pattern. The cursor
' becomes a wait cursor, the routine runs inside a Try, and any exception is shown in a critical
' message box rather than being raised further. The cursor then returns to the arrow. When the
' products pie chart reports invalid data, its message is replaced with a centred grey "No Data."
' label.
Imports System
Imports QuotationTracker.ModGlobal
Imports QuotationTracker.modFunction
Imports QuotationTracker.modCrystal
Imports QuotationTracker.modDB_Access
Imports QuotationTracker.modDB_SQL
Imports System.Drawing.Color
Imports CrystalDecisions.CrystalReports.Engine
'Infragistics Winforms
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinScheduleList
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Shared.Events
'Infragistics Chart
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data.Series

Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form

#Region " Top 10 PieChart "
    '--------------------------------------------------------------------------------------------

    Private Sub tsmiProduct_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The wait cursor stays up while the chart query runs and while any error box is open,
        ' because the reset comes after the Try block.
        Me.Cursor = Cursors.WaitCursor        'start

        Try
            ' Only a Handles clause or an AddHandler call makes this handler run on a click.
            Call wp_Fill_Piechart_QuotProduct()

        Catch ex As Exception
            ' The exception is swallowed here, so a failed fill leaves the chart as it was and the
            ' form stays open.
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow             'normal
    End Sub
    Private Sub tsmiBrand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiBrand.Click
        Me.Cursor = Cursors.WaitCursor        'start

        Try
            Call wp_Fill_Piechart_QuotBrand()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow             'normal
    End Sub
    Private Sub tsmiCustomers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCustomers.Click
        Me.Cursor = Cursors.WaitCursor        'start

        Try
            Call wp_Fill_Piechart_QuotCustomers()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow             'normal
    End Sub

    ''' <summary>
    ''' Clicking the label, rather than a menu item, refreshes the discount total through the same
    ''' wait-cursor and message-box pattern.
    ''' </summary>
    Private Sub lblDiscountAmount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblDiscountAmount.Click
        Me.Cursor = Cursors.WaitCursor        'start

        Try
            Call wp_Dash_QuotDiscountAmount()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow             'normal
    End Sub
    Private Sub lblTaxAmount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblTaxAmount.Click
        Me.Cursor = Cursors.WaitCursor        'start

        Try
            Call wp_Dash_QuotTaxAmount()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow             'normal
    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub ucPieChartProducts_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartProducts.InvalidDataReceived
        Try
            ' Setting e.Text replaces the chart's default invalid-data message.
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning off best fit keeps the fixed 12-point bold font instead of letting the chart
            ' resize the label.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
