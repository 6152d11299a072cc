''' <summary>
''' Team Dashboard
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_Team
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the managed container
            ' is left alone; components stays Nothing when no designer component has been
            ' registered, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both paths, so the form's window handle and the base resources are
            ' always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause bind to these controls, and assigning a new object to one
    ''' of these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents tsmiMontlhy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDaily As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProducts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblQuotAmount As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblCancelLeads As System.Windows.Forms.Label
    Friend WithEvents lblCancel As System.Windows.Forms.Label
    Friend WithEvents lblCancelAmount As System.Windows.Forms.Label
    Friend WithEvents lblPchartClosure As System.Windows.Forms.Label
    Friend WithEvents cmsClosure As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiClosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiClosureZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQuotType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblPieChartProducts As System.Windows.Forms.Label

    ''' <summary>
    ''' A Boolean field starts False until code in this class sets it.
    ''' </summary>
    Dim wb_CanExportToExcel As Boolean

    ''' <summary>
    ''' These String fields are Nothing until assigned, so any code that reads them should allow for
    ''' Nothing.
    ''' </summary>
    Dim ws_PieChartTitle_Lead As String
    Dim ws_PieChartTitle_FollowUp As String
    Dim ws_PieChartTitle_Closure As String

    ''' <summary>
    ''' A Long field defaults to 0 until a value is stored.
    ''' </summary>
    Dim wl_Title_TeamID As Long
    Dim ws_Title_TeamName As String
End Class
