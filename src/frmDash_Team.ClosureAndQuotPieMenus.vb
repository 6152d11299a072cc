' Team dashboard event handlers that refill or display pie and revenue charts when menu items or
' labels are clicked. Most click handlers set a wait cursor, run their work inside a Try block
' that shows any exception message in a critical OK-only message box, then restore the arrow
' cursor. InvalidDataReceived handlers replace the chart's own empty-data message with a centered
' gray "No Data." label. The closure chart's context menu opens from its label, and its zoom item
' hands the chart's current data table to a modal zoom dialog.
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmDash_Team
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on the closure chart's InvalidDataReceived handler
    ''' can bind to it.
    ''' </summary>
    Private WithEvents ucPcClosure As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' Rebuilds the daily revenue chart through wp_Fill_RevenueChart_Daily.
    ''' </summary>
    Private Sub tsmiDaily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDaily.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_RevenueChart_Daily()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        ' Because the catch swallows the exception, this reset runs after both success and
        ' failure, but only once the message box has been dismissed.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProducts.Click
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ucPcClosure_InvalidDataReceived(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
        Try
            ' Replaces the text the chart shows when its data cannot be plotted.
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning best-fit off keeps the label at the fixed 12-point bold size instead of
            ' letting the chart rescale it.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try

    End Sub

    Private Sub lblCancelLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCancelLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only an lg_Edition value of 5 matches a case; any other value falls straight
            ' through.
            Select Case lg_Edition
                Case 5

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblPchartClosure_Click(sender As Object, e As EventArgs) Handles lblPchartClosure.Click
        Try
            ' The offsets are in pixels from the label's top-left corner, so the menu opens 10
            ' pixels right of and 15 pixels below that corner.
            cmsClosure.Show(lblPchartClosure, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiClosureZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClosureZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_DataSource As New DataTable
            ' The Using block disposes the zoom form once ShowDialog returns.
            Using frmZoom As New frmMISZoom
            frmZoom.pTitle = ws_PieChartTitle_Closure
            ' Whether the zoom view may export is taken from the wb_CanExportToExcel flag.
            frmZoom.pCanExportToPng = wb_CanExportToExcel
            ' The chart's DataSource is assigned into a DataTable variable, so a source of any
            ' other type raises an exception that the catch reports.
            dt_DataSource = ucPcClosure.DataSource
            frmZoom.pDataTable = dt_DataSource
            frmZoom.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Bound to the closure chart through Handles, and applies the same "No Data." styling as the
    ''' handler above.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived_1(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPcClosure.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the pie chart grouped by quotation type; the brand and customer items below follow
    ''' the same pattern with their own fill routines.
    ''' </summary>
    Private Sub tsmiQuotType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuotType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_Piechart_QuotType()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Redraws the pie chart grouped by product through wp_Fill_Piechart_Product.
    ''' </summary>
    Private Sub tsmiProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_Piechart_Product()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBrand.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_Piechart_Brand()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_Piechart_Customer()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the products pie chart the same centered gray "No Data." label when it receives data
    ''' it cannot plot.
    ''' </summary>
    Private Sub ucPieChartProducts_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartProducts.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "QuotationTracker")
        End Try
    End Sub

End Class
