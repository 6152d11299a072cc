<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer

    Friend WithEvents tsmiCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents uegbDateFilter As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnCloseFilter As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboDateFilter As System.Windows.Forms.ComboBox
    Friend WithEvents txtDateFilterName As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFilterName As System.Windows.Forms.Label
    ''' <summary>
    ''' Value includes the time of day. A bound used without taking .Date keeps that time. For
    ''' example, a to date holding 10:30 on a given day leaves out entries from 10:31 onward that
    ''' same day when compared directly.
    ''' </summary>
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents btnDateFilterSearch As System.Windows.Forms.Button
    ''' <summary>
    ''' The same applies here. A from date holding 10:30 leaves out entries from earlier that same
    ''' day unless the time part is dropped.
    ''' </summary>
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents tsmProductMore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProdcutBulkAddExcel As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These two combo boxes are distinct controls. Items or a selection set on one are not
    ''' reflected in the other.
    ''' </summary>
    Friend WithEvents cboSysProductUpload As System.Windows.Forms.ComboBox
    Friend WithEvents cboSysBrandUpload As System.Windows.Forms.ComboBox
    Friend WithEvents tsmProdcutBulkAddExcelPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProdcutBulkAddExcelCopyHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProdcutDeleteAll As System.Windows.Forms.ToolStripMenuItem

#Region " WINDOWS Variables"
    ''' <summary>
    ''' As a Long this starts at 0 before any enquiry is assigned, so code reading it cannot tell an
    ''' unset value from an ID of 0.
    ''' </summary>
    Private wl_enqID As Long 'To identify active enquiry
    Private wl_enqNumber As Long 'identification of previously created enquiry while beginin a new one
    ''' <summary>
    ''' Being Public, this can be written by any code holding a reference to the form, not only by
    ''' the form itself, so its value at any point may come from outside.
    ''' </summary>
    Public wl_cusID As Long 'is public because will be used in clsControlPanel
    ''' <summary>
    ''' These DataTables stay Nothing until assigned. Reading rows or columns, or binding a grid to
    ''' one of them, before that throws NullReferenceException.
    ''' </summary>
    Private dt_EnqProdDetail As DataTable 'datatable to add multiple records in enquiry and modify the grid

    ''' <summary>
    ''' All four flags share one declaration and start False until assigned. A flag added to this
    ''' list takes the same type and default.
    ''' </summary>
    Private bw_Add, bw_Modify, bw_Delete, bw_Print As Boolean


    'Attachment
    Private wb_EnableAttachment_S As Boolean 'Determines whether Attachment will be stored in Database or File Path
    Private wb_IsFTP As Boolean  'It determines whether the connection is via FTP or LAN 
    ''' <summary>
    ''' Both names on this line are declared As String. They stay Nothing until assigned.
    ''' </summary>
    Private ws_FileFrom, ws_FileName As String 'to identify the file path and the file name to be stored.

    'Usefully when user has moved the position and the form load of the same screen

    Private ls_callingfrm As String  'MDI or FORM (SearchBox)
  
    Private bl_CanAssign As Boolean
    'MDI LEAD REMINDER call...This is done to open that same lead which user opened from Remind page
    ''' <summary>
    ''' This field is separate from wb_EnableAttachment_S. Setting one leaves the other unchanged,
    ''' so code that checks only one of them ignores the other.
    ''' </summary>
    Private wb_EnableAttachment As Boolean
    Private ws_AttachmentPath As String

    ''' <summary>
    ''' As a Long this starts at 0 until assigned.
    ''' </summary>
    Private wl_ShowCustomer As Long

    ''' <summary>
    ''' Both stay Nothing until assigned, so member calls on them before that throw
    ''' NullReferenceException.
    ''' </summary>
    Private wo_EmailEmployee As clsApp.Utility.Mail.Employee
    Private wo_SMSEmployee As clsApp.Utility.SMS.Employee

    'Print Templates
    Private wl_Title_empID As Long
    ''' <summary>
    ''' The title template fields start as Nothing, 0 or False until assigned. The employee name and
    ''' team name are stored apart from their IDs, so one can be set without the other.
    ''' </summary>
    Private ws_Title_empName As String
    Private wb_Title_Employee_ShowNoTeam As Boolean
    ''' <summary>
    ''' This field is separate from wl_teamID below. A value written to one is not seen through the
    ''' other.
    ''' </summary>
    Private wl_Title_TeamID As Long
    Private ws_Title_TeamName As String
    ''' <summary>
    ''' The four signature strings are Nothing until assigned. Mail and text message signatures are
    ''' held separately for employees and for customers, so setting one kind does not fill the
    ''' other.
    ''' </summary>
    Private ws_CP_MailSignature_Employee As String
    Private ws_CP_SMSSignature_Employee As String

    Private ws_CP_MailSignature_Customer As String
    Private ws_CP_SMSSignature_Customer As String
    ''' <summary>
    ''' wo_cpAttachment and wo_cpAttachmentS are distinct fields of different types. Both stay
    ''' Nothing until assigned.
    ''' </summary>
    Private wo_cpAttachment As clsControlPanel.Attachment
    Private wo_cpAttachmentS As clsControlPanel.AttachmentS

    ''' <summary>
    ''' This stays Nothing until assigned. The ws_rt strings below also start as Nothing, so each
    ''' one needs a value before it is read as text.
    ''' </summary>
    Private wodt_ReportTitle_Team As DataTable
    Private ws_rtName As String
    Private ws_rtAddress As String
    Private ws_rtContact As String
    Private ws_rtTaxNo As String
    ''' <summary>
    ''' This field is separate from wl_Title_TeamID. Both start at 0, so after a partial load they
    ''' can hold different teams.
    ''' </summary>
    Private wl_teamID As Long
#End Region

End Class
