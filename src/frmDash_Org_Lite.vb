' Declares a Windows Forms form as a partial class whose fields hold its labels, Infragistics
' group boxes, picture boxes, a panel and a button, plus private state for an Excel-export flag
' and three chart title strings. Dispose releases the designer's component container before
' handing off to the base form's own cleanup.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_Org_Lite

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose runs even if disposing the container throws, so
        ' the form's window handle and child controls are still released.
        Try
            ' Managed objects are released only on an explicit Dispose call; when disposing is
            ' False the call comes from finalization, where those objects may already have been
            ' collected.
            If disposing Then
                ' The container stays Nothing when the designer created no components that need
                ' it, so this check avoids a NullReferenceException.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on every control field lets handlers attach through Handles clauses, and
    ''' assigning a different control to a field moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents lblNewLeads As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblNewAmount As System.Windows.Forms.Label
    Friend WithEvents lblCurrMonth As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents ugbSub1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnDashExit As System.Windows.Forms.Button
    Friend WithEvents ugbMain4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblRevenue As System.Windows.Forms.Label
    Friend WithEvents ugbSub2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblOpenAmount As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblOpenLeads As System.Windows.Forms.Label
    Friend WithEvents ugbSub4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblLostAmount As System.Windows.Forms.Label
    Friend WithEvents lblLostLeads As System.Windows.Forms.Label
    Friend WithEvents lblWonLeads As System.Windows.Forms.Label
    Friend WithEvents ugbSub3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents lblWonAmount As System.Windows.Forms.Label
    Friend WithEvents pbOrgDashboard As System.Windows.Forms.PictureBox
    Friend WithEvents ugbMain2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ugbSub6 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblPendingLeads As System.Windows.Forms.Label
    Friend WithEvents lblPending As System.Windows.Forms.Label
    Friend WithEvents lblFollowUps As System.Windows.Forms.Label
    Friend WithEvents ugbSub7 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblContactLeads As System.Windows.Forms.Label
    Friend WithEvents lblContacted As System.Windows.Forms.Label
    Friend WithEvents ugbMain1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblConversions As System.Windows.Forms.Label
    Friend WithEvents pnlOrgTitle As System.Windows.Forms.Panel
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents ugbClosure As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblclosure As System.Windows.Forms.Label
    Friend WithEvents lblpcleadProducts As System.Windows.Forms.Label
    Friend WithEvents lblpcClosure As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' As a Boolean field it reads as False until something assigns it.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean
    ''' <summary>
    ''' These String fields start as Nothing rather than an empty string, so any code reading a
    ''' title before it is assigned must allow for Nothing.
    ''' </summary>
    Private ws_PieChartTitle_Lead As String
    Private ws_PieChartTitle_FollowUp As String
    Private ws_PieChartTitle_Closure As String

End Class
