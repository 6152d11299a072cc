' Declares the designer-managed part of a form: its grids, panels, labels, group boxes, tab page
' and menu item, the disposal of its component container, and a few private fields held for the
' rest of the partial class.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_Org
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's own cleanup run even when disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True); a
            ' finalizer call leaves them alone, and the Nothing check covers a form whose designer
            ' created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles on these fields stay attached when a new
    ''' control is assigned to the field.
    ''' </summary>
    Friend WithEvents grdTeams As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTeams As System.Windows.Forms.Label
    Friend WithEvents lblPchartTeams As System.Windows.Forms.Label
    Friend WithEvents grdTopPerformerTeam As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTitleSub2 As System.Windows.Forms.Panel
    Friend WithEvents lblTopPerformerTeam As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDiscountAmount As System.Windows.Forms.Label
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents ugbEmployee As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlLine1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTitleSub1 As System.Windows.Forms.Panel
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents grdEmployee As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tsmiZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblProducts As System.Windows.Forms.Label

#Region "Variables Declaration"

    ''' <summary>
    ''' As a Boolean field it starts False until some code in the class sets it.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean

    ''pie chart title
    Private ws_PieChartTitle_Lead As String
    ''' <summary>
    ''' Like the other title fields, it starts as Nothing until assigned, so reading it earlier
    ''' yields no string at all.
    ''' </summary>
    Private ws_PieChartTitle_Quotation As String
    Private ws_PieChartTitle_Closure As String

#End Region

End Class
