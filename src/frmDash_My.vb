' Partial form class that implements ITransaction and holds the control fields declared with
' WithEvents, the component container and some private state. Its Dispose override releases that
' container before the base form cleans itself up.
Option Strict On
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports System.Net.Mail
Imports ZipHelper
Imports CrystalDecisions.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose, and only when a
            ' container was assigned, so a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new control moves the
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents lblQuotAmount As System.Windows.Forms.Label
    Friend WithEvents cmsClosure As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiClosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiClosureZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProducts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblDiscountAmount As System.Windows.Forms.Label
    Friend WithEvents tsmiBrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblPieChartProducts As System.Windows.Forms.Label

    ''' <summary>
    ''' Boolean defaults to False until some code sets it.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean
    ''' <summary>
    ''' Each title string stays Nothing until assigned.
    ''' </summary>
    Private ws_PieChartTitle_Lead As String
    Private ws_PieChartTitle_Quotation As String
    Private ws_PieChartTitle_Closure As String
    ''' <summary>
    ''' Long counter that starts at zero by default.
    ''' </summary>
    Private wl_NoOfFup As Long

End Class
