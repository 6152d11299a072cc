' Open-window registry and session globals: one reference per single-instance window (a second
' open only focuses it; the window clears its slot when it closes) and the signed-in user's
' session values.
Public Module ObjectForm

#Region "Session"
    ''' <summary>Signed-in employee (Employee.empID); -1 is the built-in system administrator.</summary>
    Public gl_EmpID As Long
    ''' <summary>Profile of the signed-in user (Profile.profID); -1 = system administrator: rights checks skipped.</summary>
    Public gl_ProfileID As Long
    Public gs_EmployeeName As String = ""
    Public gb_Employee_ShowNoTeam As Boolean
    ''' <summary>This program instance's session ID, also stored in Employee.usrSessionID.</summary>
    Public gs_SessionID As String = ""
    ''' <summary>Name of the last dialog opened from the control panel.</summary>
    Public gs_Dialog As String = ""
    ''' <summary>Follow-up list shared by the follow-up screens.</summary>
    Public dt_followup As DataTable
    ''' <summary>Next follow-up date last saved, read by the follow-up list.</summary>
    Public gs_nextfupdate As Date
#End Region

#Region "Windows"
    ' Slots typed As Form: their window class is not in the program (frmReminder, lblWarining,
    ' frmMy_Dashboard, frmMy_Profile, frmSelfEnquiry, frmPromotion, frmColdCallFollowUp,
    ' frmDashBoard) or never named (ObjFrmAdmin, objfrmContact). ObjFrmSendSms, ObjFrmSendMail and
    ' go_frmCusContact (frmSendSMS, frmSendMail, frmCustomerContact) are As Object because their
    ' callers use members of those windows.
    Public ObjFrmParameter As frmParameter
    Public go_frmZoomDetails As frmZoomDetails
    Public ObjFrmEmployee As frmEmployee
    Public objfrmEmail As frmEmail
    Public go_frmLeadDetails As frmLeadDetails
    Public ObjFrmNewEnquiry_My As frmNewEnquiry
    Public ObjFrmNewEnquiry_Coordinator As frmNewEnquiry
    Public ObjFrmNewEnquiry_TeamManager As frmNewEnquiry
    Public ObjFrmNewEnquiry_Org As frmNewEnquiry
    Public objfrmSMS As frmSMS
    Public go_frmWhatsApp As frmWhatsApp
    Public ObjFrmTeam As frmTeam
    Public ObjFrmSendSms As Object
    Public ObjFrmSendMail As Object
    Public ObjfrmMy_Quotation As frmQuotation
    Public go_FrmQuotation_Coordinator As frmQuotation
    Public go_FrmQuotation_Team As frmQuotation
    Public ObjfrmOrg_Quotation As frmQuotation
    Public ObjFrmReminder As frmReminder
    Public ObjFrmCreateDatabase As frmCreateDatabase
    Public ObjFrmReports As frmReports
    Public ObjFrmReport_My As frmReports
    Public ObjFrmReport_Team As frmReports
    Public ObjFrmReport_Coordinator As frmReports
    Public ObjFrmReport_Adhoc As frmReports
    Public ObjFrmCustomer As frmCustomer
    Public go_frmCusContact As Object
    Public ObjFrmProfileRights As frmProfileRights
    Public ObjFrmChangePassword As frmChangePassword
    Public objfrmDash_My As frmDash_My
    Public go_frmDash_My_Pro As frmDash_My_Pro
    Public objfrmDash_Org As frmDash_Org
    Public go_frmDash_Org_Bas As frmDash_Org_Bas
    Public go_frmDash_Org_Lite As frmDash_Org_Lite
    Public go_frmDash_Org_Pro As frmDash_Org_Pro
    Public go_frmDash_Org_Std As frmDash_Org_Std
    Public go_frmDash_Team As frmDash_Team
    Public ObjFrmProduct As frmProduct
    Public ObjFrmProductOffer As frmProductOffer
    Public ObjFrmUploadParameter As frmUploadParameter
    Public ObjFrmUploadCustomer As frmUploadCustomer
    Public ObjFrmUploadEnquiry As frmUploadEnquiry
    Public ObjFrmUploadEnquiry_My As frmUploadEnquiry
    Public ObjFrmUploadEnquiry_Team As frmUploadEnquiry
    Public ObjFrmUploadEnquiry_Org As frmUploadEnquiry
    Public ObjFrmUploadProduct As Form
    Public go_frmUploadBrand As frmUploadBrand
    Public ObjFrmTax As frmTax
    Public ObjFrmReAssignEnquiry As frmReAssignEnquiry
    Public go_frmReAssign_My As frmReAssignEnquiry
    Public ObjFrmReAssignEnquiry_Team As frmReAssignEnquiry
    Public ObjFrmReAssignEnquiry_Org As frmReAssignEnquiry
    Public ObjFrmReOpenEnquiry As frmReOpenEnquiry
    Public go_frmReOpen_My As frmReOpenEnquiry
    Public ObjFrmReOpenEnquiry_Team As frmReOpenEnquiry
    Public ObjFrmReOpenEnquiry_Org As frmReOpenEnquiry
    Public ObjFrmMyDashboard As Form
    Public ObjFrmMyProfile As Form
    Public ObjFrmSelfEnquiry As Form
    Public ObjFrmPromotion As Form
    Public ObjFrmColdCallFollowUp As Form
    Public ObjFrmDashBoard As Form
    Public ObjFrmAdmin As Form
    Public objfrmContact As Form
    Public objfrmDeactivateEmployee As FrmDeactivateEmployee
    Public objfrmActivateEmployee As frmActivateEmployee
    Public ObjFrmCpNew As frmCpNew
    Public ObjFrmAssign As frmAssgin
    Public ObjFrmAssign_Team As frmAssgin
    Public ObjFrmAssign_Org As frmAssgin
    Public go_objfrmBrand As frmBrand
    Public ObjfrmChangeClosureDate As frmChangeClosureDate
    Public ObjFrmChangeEnquiryType As frmChangeEnquiryType
    Public ObjFrmContactPerson As frmCusContactPersonDetail
    Public go_frmEncrypt As frmEncrypt
    Public ObjFrmEnquiryCustomer As frmEnquiryCustomer
    Public ObjFrmEnquiryHistory As frmEnquiryHistory
    Public ObjFrmEnquiryHistory_My As frmEnquiryHistory
    Public ObjFrmEnquiryHistory_Team As frmEnquiryHistory
    Public ObjFrmEnquiryHistory_Adhoc As frmEnquiryHistory
    Public ObjFrmEnquiryHistory_Org As frmEnquiryHistory
    Public ObjFrmEnquiryStatus As frmEnquiryStatus
    Public ObjFrmEnquiryStatus_My As frmEnquiryStatus
    Public ObjFrmEnquiryStatus_Team As frmEnquiryStatus
    Public ObjFrmEnquiryStatus_Coordinator As frmEnquiryStatus
    Public ObjFrmEnquiryStatus_Org As frmEnquiryStatus
    Public ObjFrmFollowUp_My As frmFollowUp
    Public ObjFrmFollowUp_Coordinator As frmFollowUp
    Public ObjFrmFollowUp_Team As frmFollowUp
    Public ObjFrmFollowUp_Org As frmFollowUp
    Public ObjFrmFollowupAttachment As frmFollowupAttacment
    Public ObjFrmFollowUpDetail As frmFollowupDetails
    Public objfrmMonthlyReport_My As frmMonthlyReport
    Public objfrmMonthlyReport_Team As frmMonthlyReport
    Public objfrmMonthlyReport_Org As frmMonthlyReport
    Public objfrmMyMIS_My As frmMyMIS
    Public go_frmMIS_Coordinator As frmMyMIS
    Public objfrmMyMIS_Team As frmMyMIS
    Public go_frmMyMIS_Adhoc As frmMyMIS
    Public objfrmMyMIS_Org As frmMyMIS
    Public go_frmMasterTerms As frmTerms
#End Region

End Module
