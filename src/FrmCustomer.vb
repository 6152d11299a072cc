' Declares the designer-managed half of the customer form: its Dispose override, the controls it
' holds and a few private state fields. The Dispose override frees the designer's component
' container before handing off to the base Form.
Imports System.Windows.Forms
Imports System.Diagnostics

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), not during
        ' finalization, and only when it exists, since it stays Nothing if no component needed
        ' one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so that the form's window handle and child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles bind to these controls, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnRefreshCustType As System.Windows.Forms.Button
    Friend WithEvents btnAddRegion As System.Windows.Forms.Button
    Friend WithEvents btnAddCustomerType As System.Windows.Forms.Button
    Friend WithEvents cboCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshRegion As System.Windows.Forms.Button
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents btnmnuContact As System.Windows.Forms.Button
    Friend WithEvents lblCustomerContact As System.Windows.Forms.Label
    Friend WithEvents grdCustomerContact As System.Windows.Forms.DataGridView
    Friend WithEvents cmsCusContact As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCusConAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCusConEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCusConDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents lblCusGridLabel As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddTeam As System.Windows.Forms.Button
    Friend WithEvents btnRefreshTeam As System.Windows.Forms.Button
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label

#Region "Global Variables"
    ''' <summary>
    ''' As a Long field it starts at 0 until assigned.
    ''' </summary>
    Private wl_CusID As Long

    ''' <summary>
    ''' Both tables start as Nothing, so any code reading them must first assign a DataTable.
    ''' </summary>
    Private dt_ContactPerson As DataTable
    Private dt_ImportantDate As DataTable

    ''' <summary>
    ''' These three flags start False and change only when assigned.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

#End Region

End Class
