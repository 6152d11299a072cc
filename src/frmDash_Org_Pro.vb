' Declares the dashboard form's controls and the cleanup that releases them. The controls include
' a tab control with five pages, two context menus with their items, an employee grid inside a
' group box, and labels, picture boxes and an exit button. Each control is a Friend WithEvents
' field, so Handles clauses anywhere in this partial class can bind to its events. Three private
' fields add form state: one flag for Excel export and string fields for pie-chart titles.
Option Explicit On
Option Strict On

Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Core.Primitives

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDock
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_Org_Pro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' and only if it was ever created. On a finalizer pass, disposing is False, so other
            ' managed objects are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this call sits in Finally, the base form still releases its handle and child
            ' controls if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one moves any Handles-bound
    ''' event handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents lblQuotCount As System.Windows.Forms.Label
    Friend WithEvents ttDash_Org As System.Windows.Forms.ToolTip
    Friend WithEvents utcTeamDashboard As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmsEnquiry As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiRegion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeadType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSource As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPriority As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiStage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiClosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeadZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblPchartQuotationType As System.Windows.Forms.Label
    Friend WithEvents cmsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiFollowUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFupZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugbSub8 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ugbEmployee As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlLine1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTitleSub1 As System.Windows.Forms.Panel
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents grdEmployee As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents picMyDash As System.Windows.Forms.PictureBox
    Friend WithEvents btnDashExit As System.Windows.Forms.Button
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblCurrMonth As System.Windows.Forms.Label
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitleTab As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblQuotAmount As System.Windows.Forms.Label
    Friend WithEvents lblPchartEmployees As System.Windows.Forms.Label
    Friend WithEvents lblPchartProducts As System.Windows.Forms.Label
    Friend WithEvents lblpcCustomers As System.Windows.Forms.Label

    ''' <summary>
    ''' As a Boolean field, this flag starts as False, so nothing counts as exportable until code in
    ''' this class sets it.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean      'Flag needed to check if data must be exported or not

    'Specific for saving chart titles
    Private ws_PieChartTitle_Lead As String
    ''' <summary>
    ''' Like the other title fields, this string field is Nothing, not an empty string, until it is
    ''' assigned, so code that reads it has to allow for Nothing.
    ''' </summary>
    Private ws_PieChartTitle_QuotType As String
    Private ws_PieChartTitle_Closure As String

End Class
