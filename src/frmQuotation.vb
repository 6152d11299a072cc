' Declares the designer-generated half of a quotation form that implements ITransaction. It
' releases its component container on disposal and declares the quick-date menu items, the filter
' drop-down button and the date-filter panel controls. It also holds form-wide state: the current
' quotation's identifiers and DataTables for products, tax and terms, permission flags, lead and
' customer IDs, report-title text and team or employee selections, and two control-panel quotation
' note objects.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base-class release run even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The container can also be Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path and passes the same flag on, so the base form's handles are
            ' always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' There are two parallel sets of quick-date menu items, prefixed tsmiQ and tsmi. Each offers
    ''' previous, current or next week, month, year and financial year, plus all-dates choices.
    ''' </summary>
    Friend WithEvents tsmiQNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cmsquickdates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustom As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This drop-down button and the Cmsquickdates context strip are the declared hosts that
    ''' quick-date items can sit under.
    ''' </summary>
    Friend WithEvents tsbFilter As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' This expandable group box holds the manual date filter: from and to pickers, a filter name
    ''' box, and filter, search and close buttons.
    ''' </summary>
    Friend WithEvents uegbDateFilter As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnCloseFilter As System.Windows.Forms.Button
    Friend WithEvents txtDateFilterName As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFilterName As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents btnDateFilterSearch As System.Windows.Forms.Button
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblQuotationList As System.Windows.Forms.Label

    'Class level Declarations 
    Private wl_qhID As Long
    ''' <summary>
    ''' The quotation number is kept separately from wl_qhID, and both are Long and start at 0.
    ''' </summary>
    Private wl_QuotationNumber As Long
    ''' <summary>
    ''' These tables are Nothing until assigned, so any code that reads them must check for that
    ''' first.
    ''' </summary>
    Private wodt_Qproducts As DataTable
    Private wodt_Qtax As DataTable
    Private dt_QuotationTerms As DataTable
    'Form Level Private Variables used to set the Permissions.
    Private bw_Add As Boolean
    ''' <summary>
    ''' The permission flags are Boolean and default to False, so each right counts as denied until
    ''' code sets it.
    ''' </summary>
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    Private bw_Print As Boolean
    Private wl_LeadID As Long
    ''' <summary>
    ''' The customer ID starts at 0, the same as the lead ID.
    ''' </summary>
    Private wl_cusID As Long ' REV 5.0 STARTS
    Private ll_CalledMenu As Long
    ''' <summary>
    ''' These report-title strings start as Nothing, not as empty text.
    ''' </summary>
    Private ws_rtName As String   '''' REV 8.0
    Private ws_rtAddress As String    '''' REV 8.0
    Private ws_rtContact As String    '''' REV 8.0
    Private ws_rtTaxNo As String  '''' REV 8.0
    Private wl_teamID As Long '' Rev 9.2
    ''' <summary>
    ''' This table of report-title team rows is Nothing until it is loaded.
    ''' </summary>
    Private wodt_ReportTitle_Team As DataTable '''' REV 8.0
    Private wl_Title_empID As Long '' Rev 9.2
    Private ws_Title_empName As String    '''' Rev 9.2
    ''' <summary>
    ''' This flag starts False.
    ''' </summary>
    Private wb_Title_Employee_ShowNoTeam As Boolean   '''' Rev 9.2
    Private wl_Title_TeamID As Long   '''' Rev 9.2
    Private ws_Title_TeamName As String   '''' Rev 9.2
    ' ''REV 10 START
    Private wl_ShowCustomer As Long '''' REV 10
    ''' <summary>
    ''' These two control-panel quotation objects, one for the header note and one for the thank-you
    ''' note, are Nothing until assigned.
    ''' </summary>
    Private wo_cpQuotationHeaderNote As clsControlPanel.Quotation
    Private wo_cpQuotationThankyouNote As clsControlPanel.Quotation
    ' ''REV 10 END

End Class
