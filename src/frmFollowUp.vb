Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The container is Nothing until a component is added to it. Disposing it releases every
    ''' component that was added, which is how components that are not controls, such as a ToolTip
    ''' or an ErrorProvider, can be freed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every control here is declared WithEvents so that methods can bind to it with a Handles
    ''' clause. Assigning a new instance to one of these fields unhooks those handlers from the old
    ''' control and hooks them to the new one. Setting a field to Nothing leaves its Handles methods
    ''' silent. Friend access lets any code in the same assembly read or replace these controls, so
    ''' renaming or removing one can break code outside this form.
    ''' </summary>
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' An ErrorProvider keeps the message set for each control until it is set again for that same
    ''' control. An error shown while one enquiry is loaded therefore stays visible after the
    ''' selection changes unless it is reset.
    ''' </summary>
    Friend WithEvents ErrFollowUp As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' When a DataGridView is bound to a DataTable, it displays the table's DefaultView. Sorting
    ''' the grid then reorders the view, so a grid row index no longer matches the row's position in
    ''' the table; read the bound DataRowView instead of indexing the table.
    ''' </summary>
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents ChkShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblEnquiryDetails As System.Windows.Forms.Label
    Friend WithEvents grdFollowUp As System.Windows.Forms.DataGridView
    Friend WithEvents lblProEnquiryFor As System.Windows.Forms.Label
    Friend WithEvents txtEnqContact As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqEmailid As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqTeleNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailId As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerType As System.Windows.Forms.TextBox
    Friend WithEvents txtPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtAttendedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtReferredBy As System.Windows.Forms.TextBox
    Friend WithEvents lblAttendedBy As System.Windows.Forms.Label
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblReferredby As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailId As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCustType As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEnqTime As System.Windows.Forms.Label
    Friend WithEvents lblEnqDate As System.Windows.Forms.Label
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
    Friend WithEvents txtEnqTime As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqDate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The expandable group box keeps its child controls on the panel declared on the next line.
    ''' Collapsing the box hides that panel together with every control placed on it.
    ''' </summary>
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents txtSEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSerach As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lstProdEnquiry As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A DateTimePicker's Value always holds a date and is never Nothing. When ShowCheckBox is on,
    ''' only Checked tells whether the user actually chose a date.
    ''' </summary>
    Friend WithEvents dtpClosureDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClosureDate As System.Windows.Forms.Label
    Friend WithEvents grdFollowupLink As System.Windows.Forms.DataGridView
    Friend WithEvents chkShowNextDetail As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNextFollowupTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupDate As System.Windows.Forms.TextBox
    Friend WithEvents grdProductDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents tsmiCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsQuickDateQ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiQPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQAll As System.Windows.Forms.ToolStripMenuItem

#Region " Events "

    ''' <summary>
    ''' Represents the enquiry ID that is currently held in memory
    ''' </summary>
    Private wl_enqID As Long

    ''' <summary>
    ''' Represents the addition authority of the user for followup
    ''' </summary>
    Private bw_Add As Boolean

    ''' <summary>
    ''' Represents the edit authority of the user for followup
    ''' </summary>
    Private bw_Modify As Boolean

    ''' <summary>
    ''' Represents the deletion authority of the user for followup
    ''' </summary>
    Private bw_Delete As Boolean
#End Region


    ''' <summary>
    ''' ls_FileFrom represents the value that details the type of file i.e. whether file is coming from the database or selected from the explorer or not needed as in case of FTP
    ''' </summary>
    Private ls_FileFrom As String

    ''' <summary>
    ''' wl_TypeId specifies of which type is the follow up of the prospets, i.e. of which lead stage the prospect has to be
    ''' </summary>
    Private wl_TypeId As Long

    ''' <summary>
    ''' wd_ClosureDt specifies the closure date of an enquiry
    ''' </summary>
    Private wd_ClosureDt As String

    ''' <summary>
    ''' wb_IsFTP represents whether FTP is enabled or disabled
    ''' </summary>
    Private wb_IsFTP As Boolean

    ''' <summary>
    ''' ls_callingfrm represents from where the form was called
    ''' </summary>
    Private ls_callingfrm As String

    ''' <summary>
    ''' wl_QhID represents the quotation head ID related to a quotation
    ''' </summary>
    Private wl_QhID As Long

    ''' <summary>
    ''' ll_mloc represent the co-relation of the location of a control
    ''' </summary>
    Private ll_mloc As System.Drawing.Point
    ''' <summary>
    ''' wb_EnableAttachment represent the enable of an attachment
    ''' </summary>
    Private wb_EnableAttachment As Boolean

    ''' <summary>
    ''' ws_AttachmentPath represent the Attachment Path
    ''' </summary>
    Private ws_AttachmentPath As String

    ''' <summary>
    ''' wb_EnableAttachment_S represent the enable of an Server Attachment
    ''' </summary>
    Private wb_EnableAttachment_S As Boolean


    ''' <summary>
    ''' Represents Receiving Team Name
    ''' </summary>
    Private ws_rtName As String

    ''' <summary>
    ''' Represents Receiving Team Address
    ''' </summary>
    Private ws_rtAddress As String

    ''' <summary>
    ''' Represents Receiving Team Contact
    ''' </summary>
    Private ws_rtContact As String

    ''' <summary>
    ''' Represents Receiving Team TinNo
    ''' </summary>
    Private ws_rtTaxNo As String


    ''' <summary>
    ''' Employee ID to be shown in the Title Bar
    ''' </summary>
    Private wl_Title_empID As Long

    ''' <summary>
    ''' Employee Name to be shown in the Title Bar
    ''' </summary>
    Private ws_Title_empName As String

    ''' <summary>
    ''' Team ID to be shown in the Title Bar
    ''' </summary>
    Private wl_Title_TeamID As Long
    ''' <summary>
    ''' Team Name to be shown in the Title Bar
    ''' </summary>
    Private ws_Title_TeamName As String

    ''' <summary>
    ''' Flag to determine the need of showing the employees that are not present in any team, in the team tab
    ''' </summary>
    Private wb_Title_Employee_ShowNoTeam As Boolean
End Class
