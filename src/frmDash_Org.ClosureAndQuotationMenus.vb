' Event handlers for the dashboard's closure and quotation pie charts, their menus and the
' discount and tax amount labels. Clicking the closure label opens a context menu. Menu items
' either open a modal zoom dialog on a chart's current data table or refill a pie chart by brand,
' product or customer through the class's fill routines. Most handlers show a wait cursor, run
' their work inside Try and report any exception in a critical message box. They restore the arrow
' cursor afterwards.
Imports System.Data.SqlClient
Imports SpinsoKey.SqlHelper
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Partial Public Class frmDash_Org
    Inherits System.Windows.Forms.Form

#Region "Events"
    Private Sub lblPchartClosure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPchartClosure.Click
        Try
            ' Pops the menu up anchored to the label, 10 pixels right and 15 pixels down from its
            ' top-left corner.
            cmsClosure.Show(lblPchartClosure, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub tsmiClosureZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClosureZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The empty table is replaced at once by the chart's bound data source. A data source
            ' that cannot convert to a DataTable throws here and is reported by the Catch.
            Dim dt_Closure As New DataTable
            ' Using disposes the zoom dialog once ShowDialog returns, since a form shown modally
            ' is not disposed when it closes.
            Using frm As New frmMISZoom
                frm.pTitle = ws_PieChartTitle_Closure
                ' The dialog's image-export permission comes from the same flag that governs Excel
                ' export.
                frm.pCanExportToPng = wb_CanExportToExcel
                dt_Closure = ucPcClosure.DataSource
                frm.pDataTable = dt_Closure
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' The reset sits after End Try, so it runs on both the success and the error path. While
        ' the error box is open, the wait cursor stays.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBrand.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Any exception raised while refilling the chart surfaces here rather than inside the
            ' fill routine's caller chain.
            wp_Fill_Piechart_Brand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProduct.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Product()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Customer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub lblDiscountAmount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDiscountAmount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The discount view opens only on double-click; a single click on this label has no
            ' handler in this code.
            wp_Dash_Discount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Same pattern as the discount label: double-click runs the tax routine under a wait cursor.
    ''' </summary>
    Private Sub lblTaxAmount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTaxAmount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Dash_Tax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_Quotation As New DataTable
            Using frm As New frmMISZoom
                frm.pTitle = ws_PieChartTitle_Quotation
                frm.pCanExportToPng = wb_CanExportToExcel
                dt_Quotation = ucPieChartQuotation.DataSource
                frm.pDataTable = dt_Quotation
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The chart raises this event when its data cannot be plotted, for example an empty table.
    ''' Setting e.Text replaces the chart's default invalid-data message.
    ''' </summary>
    Private Sub ucPieChartEmployee_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartEmployee.InvalidDataReceived
        Try
            'Setting the text for when chart cannot be spanned and chart returns invalid.
            e.Text = "No Data."

            'Setting label style properties
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            ' A fixed 12-point bold font is used. Turning off best fit on the next line keeps that
            ' size instead of letting the chart rescale the label.
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Single clicks on the tax label do nothing; the tax view is opened by the DoubleClick handler
    ''' above.
    ''' </summary>
    Private Sub lblTaxAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTaxAmount.Click

    End Sub


    ''' <summary>
    ''' Uses the same "No Data." text and styling as the employee chart, so both empty charts look
    ''' alike.
    ''' </summary>
    Private Sub ucPieChartProducts_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartProducts.InvalidDataReceived
        Try
            'Setting the text for when chart cannot be spanned and chart returns invalid.
            e.Text = "No Data."

            'Setting label style properties
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
