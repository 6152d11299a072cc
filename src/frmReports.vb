Imports System.String
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release the component container only on an explicit Dispose call. During finalization
        ' other managed objects may already be gone, and components stays Nothing when the
        ' designer put no components in it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, after the container is released, so the base form still frees
        ' its window handle and child controls even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsbZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfdExcelFile As System.Windows.Forms.SaveFileDialog

#Region "Variables"
    ''' <summary>
    ''' None of these fields is initialised here. Booleans start False, Longs 0, and strings and
    ''' objects Nothing, so code reading them must cope with those values before they are assigned.
    ''' </summary>
    Private bw_Export As Boolean
    Private wb_EnableAttachment As Boolean
    Private wb_EnableAttachment_S As Boolean
    Private ws_AttachmentPath As String
    Private ls_callingfrm As String
    Private ws_FormatTimecolumns As String  ''for formating time columns
    Private wl_Title_empID As Long      ''For Getting EmployeeID for Report Title
    Private ws_Title_empName As String  ''For Getting EmployeeName for Report Title
    Private wb_Title_Employee_ShowNoTeam As Boolean     ''For Adding ' - No Team' to Title
    Private wl_Title_TeamID As Long     ''For Getting TeamID for Report Title
    Private ws_Title_TeamName As String ''For Getting TeamName for Report Title
    Private wo_cpAttachment As clsControlPanel.Attachment
    Private wo_cpAttachmentS As clsControlPanel.AttachmentS
#End Region

End Class
