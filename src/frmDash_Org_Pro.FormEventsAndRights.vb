' Keeps the organization dashboard's title in step with its size, clears the shared form reference
' when it closes, and reads the operator's export right into wb_CanExportToExcel. Each handler
' catches its own errors and shows them in a QuotationTracker message box instead of letting them
' escape.
Imports System.Data.SqlClient
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Shared.Styles
Partial Public Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

    Private WithEvents ucPieChartProducts As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPieChartQuotationType As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents chtOverview As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPcCustomers As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPieChartEmployees As Infragistics.Win.UltraWinChart.UltraChart

#Region "Form Events"

    Private Sub frmDash_Org_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        ' The cursor is reset after the Try block, so it returns to an arrow even when setting the
        ' title fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Organization Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmDash_Org_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The module-level reference stops pointing at this form once it begins closing.
            go_frmDash_Org_Pro = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Check the View Rights for this Form
    ''' </summary>
    Private Sub wp_CheckViewRights()
        Dim bln_CanExport As Boolean

        Try
            'Check the rights of the operator to select the respective information

            bln_CanExport = False
            ' The flag starts False and goes to wf_CheckModuleRights with module 66; its value
            ' afterwards becomes wb_CanExportToExcel.
            wf_CheckModuleRights(66, bln_CanExport)
            wb_CanExportToExcel = bln_CanExport

        Catch ex As Exception
            ' If the rights check throws, wb_CanExportToExcel keeps its earlier value.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
