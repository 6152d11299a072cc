' The signed-in copy's edition and licence type, the module-rights check and the code-table IDs
' that the screens read (usrParent groups and SystemSettingsChild rows).

Public Module modLogin

    ''' <summary>Licensed edition: 1 Lite, 2 Basic, 3 Standard, 4 Professional, 5 Enterprise,
    ''' 7 Premium. frmWelcome sets it.</summary>
    Public lg_Edition As Long

    ''' <summary>Licence type: 1 trial/free, 3 SQL Server database. This build runs on SQL Server
    ''' only, so the copy starts as type 3; the licence checks that apply to it stay as written.</summary>
    Public lg_LicenseType As Long = 3

    ''' <summary>Maximum number of records a trial copy may save ("25 Trial Entries").</summary>
    Public Const log_DataLock As Integer = 25

    ''' <summary>usrParent.usrpID of each user-maintained code list, among the IDs that frmParameter's edition lists
    ''' leave in: 9 to 12 in every edition, 4 in 1, 2, 3 and 6, 2 in 2 and 3, 1, 8 and 17 in 4, 5 and 7, 18 to 20 in 5;
    ''' follow-up types on 4 and attachment types on 13, as the wizard, frmParameter and frmFollowupAttacment number them.
    ''' Long constants, not an Enum: usrpID is BIGINT, and Mono's ComboBox selects a SelectedValue only of its own type.</summary>
    Public NotInheritable Class eUsrParent
        Public Const CustomerType As Long = 1
        Public Const EnquirySource As Long = 2
        Public Const Source As Long = 2
        Public Const EnquiryPriority As Long = 11
        Public Const Priority As Long = 11
        Public Const FollowupType As Long = 4
        Public Const Region As Long = 8
        Public Const AttachmentType As Long = 13
        Public Const EnquiryType As Long = 10
        Public Const EnquiryStage As Long = 12
        Public Const LeadStage As Long = 12
        Public Const QuotationType As Long = 17
        Public Const ProductType As Long = 18
        Public Const TeamType As Long = 19
        Public Const Designation As Long = 20
    End Class

    ''' <summary>SystemSettingsChild.sscID of each settings row.</summary>
    Public Enum eSystemSettingsChild
        Show_Wizard = 1
        Attachment = 2
        AttachmentS = 3
        Backup = 5
        SMS_Customer = 6
        SMS_Employee = 7
        Email_Customer = 8
        Email_Employee = 9
        Financial_year = 10
    End Enum

    ''' <summary>Reads the ProfileRights row of the signed-in profile for one module. The system
    ''' administrator (gl_ProfileID = -1) has every right. No row means no right.</summary>
    Friend Function wf_GetRightsRow(ByVal pl_ModID As Integer) As DataRow
        Dim lo_Table As DataTable
        lo_Table = clsDataStore.Access.FillStatement("SELECT prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport FROM ProfileRights WHERE modID = @ModID AND profID = @ProfID",
                                                     New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@ModID", pl_ModID), New SqlClient.SqlParameter("@ProfID", ObjectForm.gl_ProfileID)})
        If lo_Table Is Nothing OrElse lo_Table.Rows.Count = 0 Then Return Nothing
        Return lo_Table.Rows(0)
    End Function

    Friend Function wf_Right(ByVal po_Row As DataRow, ByVal ps_Column As String) As Boolean
        If ObjectForm.gl_ProfileID = -1 Then Return True
        If po_Row Is Nothing Then Return False
        If IsDBNull(po_Row(ps_Column)) Then Return False
        Return CBool(po_Row(ps_Column))
    End Function

    Friend Function wf_Row(ByVal pl_ModID As Integer) As DataRow
        If ObjectForm.gl_ProfileID = -1 Then Return Nothing
        Return wf_GetRightsRow(pl_ModID)
    End Function

    ''' <summary>Fills the export right of a module (dashboards, reports).</summary>
    Public Sub wf_CheckModuleRights(ByVal pl_ModID As Integer, ByRef pb_Export As Boolean)
        Dim lo_Row As DataRow = wf_Row(pl_ModID)
        pb_Export = wf_Right(lo_Row, "prCanExport")
    End Sub

    ''' <summary>Fills the add, modify and delete rights of a module.</summary>
    Public Sub wf_CheckModuleRights(ByVal pl_ModID As Integer, ByRef pb_Add As Boolean, ByRef pb_Modify As Boolean, ByRef pb_Delete As Boolean)
        Dim lo_Row As DataRow = wf_Row(pl_ModID)
        pb_Add = wf_Right(lo_Row, "prCanAdd")
        pb_Modify = wf_Right(lo_Row, "prCanEdit")
        pb_Delete = wf_Right(lo_Row, "prCanDelete")
    End Sub

    ''' <summary>Fills the add, modify, print and delete rights of a module.</summary>
    Public Sub wf_CheckModuleRights(ByVal pl_ModID As Integer, ByRef pb_Add As Boolean, ByRef pb_Modify As Boolean, ByRef pb_Print As Boolean, ByRef pb_Delete As Boolean)
        Dim lo_Row As DataRow = wf_Row(pl_ModID)
        pb_Add = wf_Right(lo_Row, "prCanAdd")
        pb_Modify = wf_Right(lo_Row, "prCanEdit")
        pb_Print = wf_Right(lo_Row, "prCanPrint")
        pb_Delete = wf_Right(lo_Row, "prCanDelete")
    End Sub

End Module
