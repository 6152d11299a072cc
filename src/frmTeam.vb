' Designer-side part of a Windows Forms form that implements QuotationTracker.ITransaction. It
' declares the form's event-bound controls: a brands grid with its context menu, report text
' fields, search inputs, an options drop-down and an Infragistics tab page. Alongside them are
' private state fields, a DataTable, a Long and three Boolean flags. Its Dispose override releases
' the designer's component container before running the base form's disposal.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements QuotationTracker.ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False when called from the finalizer, so managed components are touched
        ' only on an explicit Dispose, and the Nothing check covers a container that was never
        ' assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases, after the container, so the base form still releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this table's events.
    ''' </summary>
    Private odt_TeamMembers As System.Data.DataTable
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; assigning a new instance to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents chkShowAllBrands As System.Windows.Forms.CheckBox
    Friend WithEvents btnMnuBrand As System.Windows.Forms.Button
    Friend WithEvents lblBrandDetails As System.Windows.Forms.Label
    Friend WithEvents grdBrands As System.Windows.Forms.DataGridView
    Friend WithEvents cmsTeamBrands As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiTeamBrandAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamBrandEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamBrandDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkControlPanel As System.Windows.Forms.CheckBox
    Friend WithEvents lblReportName As System.Windows.Forms.Label
    Friend WithEvents txtReportName As System.Windows.Forms.TextBox
    Friend WithEvents lblReportAddress As System.Windows.Forms.Label
    Friend WithEvents txtReportAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblReportTaxNo As System.Windows.Forms.Label
    Friend WithEvents txtReportTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents lblReportContact As System.Windows.Forms.Label
    Friend WithEvents txtReportContact As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents tsddbTeamOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiTeamActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamDeactivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCopyFromCp As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim is Private, so these start at 0 and False until assigned.
    ''' </summary>
    Dim wl_TeamID As Long
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean

End Class
