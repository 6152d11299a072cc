' Declares the designer-side half of an employee form that implements IMaster: its Windows Forms
' and Infragistics tab-page controls, plus fields for employee IDs, three Boolean flags, two
' DataTables and two SMS/e-mail settings. Its only method is Dispose, which frees the designer's
' component container before handing the rest of the teardown to the base Form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Stays Nothing unless components that need the container are added, so Dispose tests it
    ''' before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses; Friend makes each
    ''' control reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents tsmiDeactivateUsersTransferData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboShowCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lblShowCustomer As System.Windows.Forms.Label
    Friend WithEvents txtMonthlyTarget As System.Windows.Forms.TextBox
    Friend WithEvents lblMonthlyTarget As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkEmpEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmpSMS As System.Windows.Forms.CheckBox
    Friend WithEvents lblLeads As System.Windows.Forms.Label
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents lblEmpGridLabel As System.Windows.Forms.Label
    Friend WithEvents btnAddempDesignationCombo As System.Windows.Forms.Button
    Friend WithEvents btnRefreshEmpDesignationCombo As System.Windows.Forms.Button
    Friend WithEvents cboDesignation As System.Windows.Forms.ComboBox
    Friend WithEvents lblDesignation As System.Windows.Forms.Label
    Friend WithEvents btnRefreshCoordinator As System.Windows.Forms.Button
    Friend WithEvents cboCoordinator As System.Windows.Forms.ComboBox
    Friend WithEvents lblCoordinator As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lstTeam As System.Windows.Forms.ListBox
    Friend WithEvents lblTeamTitle As System.Windows.Forms.Label
    Friend WithEvents chkAllowNoTeam As System.Windows.Forms.CheckBox
    Friend WithEvents cboDefaultTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultTeam As System.Windows.Forms.Label
    Friend WithEvents btnmnuAdhocEmployee As System.Windows.Forms.Button
    Friend WithEvents btnmnuAdhocTeam As System.Windows.Forms.Button
    Friend WithEvents cmsAdhocTeam As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsAdhocEmployee As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdhocEmpAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAdhocEmpDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblNotesCount As System.Windows.Forms.Label
    Friend WithEvents chkAssignLeads As System.Windows.Forms.CheckBox

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer path, so the container is
        ' left alone. A Nothing container is skipped the same way, which avoids a
        ' NullReferenceException on forms that never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs after the container is freed, so the base Form then releases its own window handle
        ' and child controls whatever the disposing flag is.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Dim at class level gives Private access, so only this class can read or change this ID.
    ''' </summary>
    Dim wl_EmpID As Long
    ''' <summary>
    ''' Public, so other code can set or read this ID on a form instance.
    ''' </summary>
    Public wl_DeactivateEmloyeeID As Long

    ''' <summary>
    ''' Like every Boolean field here, these three flags start False until code assigns them.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean


    ''' <summary>
    ''' Both tables start as Nothing, so any code that reads them must first check that a table has
    ''' been assigned.
    ''' </summary>
    Private odt_Team As DataTable
    Private odt_Employee As DataTable
    Private bw_flag As Boolean

    Private wb_cp_Employee_SMS As Boolean ''Declared For Getting & Setting Selected Value from Control Panel
    Private wb_cp_Employee_Email As Boolean ''Declared For Getting & Setting Selected Value from Control Panel

#End Region

End Class
