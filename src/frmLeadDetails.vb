' Designer-side declarations for a Windows Forms window that shows lead details. It has name,
' website and amount text boxes, six Infragistics tab pages with DataGridViews and labels, and
' context menus offering view, add, edit, delete or refresh items for those grids. The Dispose
' override releases the designer's component container before handing off to the base form. The
' private fields at the end are per-instance state. None of them is initialised here, so each
' starts at its type's default (0, Nothing or False).
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Math
Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.Drawing.Graphics
Imports System.Runtime.InteropServices.Marshal
Imports GalbetiaKey

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's handle and child controls are still released.
        Try
            ' Managed children are disposed only on the explicit Dispose path (disposing True),
            ' because on the finalizer path they may already have been collected. components stays
            ' Nothing when no designer component needed a container, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base Form disposal tears down the controls collection and window handle, so it comes
            ' last, after the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this class bind to these controls with a Handles clause.
    ''' Assigning a new instance to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab pages are declared in order, each followed by the grid, labels and any menu button
    ''' listed after it.
    ''' </summary>
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnmnuFupAttachment As System.Windows.Forms.Button
    Friend WithEvents grdAttachment As System.Windows.Forms.DataGridView
    Friend WithEvents lblAttDetails As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdFollowupLink As System.Windows.Forms.DataGridView
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnmnuCmsAttachemntS As System.Windows.Forms.Button
    Friend WithEvents grdFTP As System.Windows.Forms.DataGridView
    Friend WithEvents lblFTP As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnmnuQuotation As System.Windows.Forms.Button
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents grdQuotation As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents grdProductDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdContact As System.Windows.Forms.DataGridView
    Friend WithEvents lblContactDetails As System.Windows.Forms.Label
    ''' <summary>
    ''' Six context menus are declared, each with three items: follow-up detail add/edit/delete,
    ''' attachment view/add/delete, cmsFTP view/add/delete, quotation view/add/refresh, product
    ''' add/edit/delete and contact add/edit/delete.
    ''' </summary>
    Friend WithEvents ContextMenuFollowupDetail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAddFollowupDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditFollowupDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDeleteFollowupDetail As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ErrorProvider shows an icon with a message beside whichever control it is given an error
    ''' for, without blocking input.
    ''' </summary>
    Friend WithEvents ErrFollowUp As System.Windows.Forms.ErrorProvider
    Friend WithEvents ContextMenuAttachment As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmViewAttachFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAddAttachFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDeleteAttachFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFTP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsQuotation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmQuoView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQuoAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQuoRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTitleName As System.Windows.Forms.Label
    Friend WithEvents cmsProduct As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiProductAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProductEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProductDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnmnuPro As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolTip shows hover text only for controls registered with it through SetToolTip.
    ''' </summary>
    Friend WithEvents ttLeadDetails As System.Windows.Forms.ToolTip
    Friend WithEvents cmsContacts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiContactAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiContactEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiContactDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMnuContacts As System.Windows.Forms.Button

    ''' <summary>
    ''' The two Long fields start at 0 and the String fields at Nothing until assigned.
    ''' </summary>
    Private wl_enqID As Long
    Private ws_rtName As String
    Private ws_rtAddress As String
    Private ws_rtContact As String
    Private ws_rtTaxNo As String
    Private wl_QhID As Long
    Private wb_IsFTP As Boolean
    Private wb_EnableAttachment As Boolean
    Private ws_AttachmentPath As String
    Private wb_EnableAttachment_S As Boolean
    Private ls_callingfrm As String
    Private wl_teamID As Long
    ''' <summary>
    ''' The DataTable reference is Nothing until assigned, so reading its rows before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private wodt_ReportTitle_Team As DataTable
    ''' <summary>
    ''' These three Boolean flags start False.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' Both fields are typed by nested classes of clsControlPanel and hold Nothing until assigned.
    ''' </summary>
    Private wo_cpAttachment As clsControlPanel.Attachment
    Private wo_cpAttachmentS As clsControlPanel.AttachmentS
    Private wb_ClosureViewDetails As Boolean
End Class
