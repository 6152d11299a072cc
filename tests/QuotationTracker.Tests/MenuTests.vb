' The main menu (frmMain.utmMenu) reaches its screens through the one ToolClick handler.
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' These tests drive the menu by invoking utmMenu_ToolClick with a ToolClickEventArgs built for a
''' tool key, not by clicking the toolbar.
''' </summary>
Public Class MenuTests

    ''' <summary>Key -> ObjectForm slot the screen is kept in and clears when it closes, and the scope it is opened for.</summary>
    Private Shared ReadOnly Screens As String(,) = {
        {"mnuMyEnquiryLead", "ObjFrmNewEnquiry_My", "My"}, {"mnuMyFollowUp", "ObjFrmFollowUp_My", "My"},
        {"mnuMyClosure", "ObjFrmEnquiryStatus_My", "My"}, {"mnuMyUtilityReAssign", "go_frmReAssign_My", "My"},
        {"mnuMyUtilityReOpen", "go_frmReOpen_My", "My"}, {"mnuMySMS", "objfrmSMS", ""}, {"mnuMyEmail", "objfrmEmail", ""},
        {"mnuMyUploadEnquiry", "ObjFrmUploadEnquiry_My", "My"}, {"mnuMyQuotation", "ObjfrmMy_Quotation", "My"},
        {"mnuMyReport", "ObjFrmReport_My", "My"}, {"mnuMyMIS", "objfrmMyMIS_My", "My"},
        {"mnuMyEnquiryHistory", "ObjFrmEnquiryHistory_My", "My"}, {"mnuMyMonthlyReport", "objfrmMonthlyReport_My", "My"},
        {"mnuMyChangePassword", "ObjFrmChangePassword", ""},
        {"mnuCoordinatorLeads", "ObjFrmNewEnquiry_Coordinator", "Coordinator"}, {"mnuCoordinatorFollowup", "ObjFrmFollowUp_Coordinator", "Coordinator"},
        {"mnuCoordinatorClosure", "ObjFrmEnquiryStatus_Coordinator", "Coordinator"}, {"mnuCoordinatorQuotation", "go_FrmQuotation_Coordinator", "Coordinator"},
        {"mnuCoordinatorReportsReport", "ObjFrmReport_Coordinator", "Coordinator"}, {"mnuCoordinatorReportsMIS", "go_frmMIS_Coordinator", "Coordinator"},
        {"mnuTeamLeads", "ObjFrmNewEnquiry_TeamManager", "Team"}, {"mnuTeamAssignEnquiry", "ObjFrmAssign_Team", "Team"},
        {"mnuTeamFollowup", "ObjFrmFollowUp_Team", "Team"}, {"mnuTeamClosure", "ObjFrmEnquiryStatus_Team", "Team"},
        {"mnuTeamQuotation", "go_FrmQuotation_Team", "Team"}, {"mnuTeamReAssignEnquiry", "ObjFrmReAssignEnquiry_Team", "Team"},
        {"mnuTeamReOpenEnquiry", "ObjFrmReOpenEnquiry_Team", "Team"}, {"mnuTeamUploadLeads", "ObjFrmUploadEnquiry_Team", "Team"},
        {"mnuTeamReport", "ObjFrmReport_Team", "Team"}, {"mnuTeamMIS", "objfrmMyMIS_Team", "Team"},
        {"mnuTeamEnquiryHistory", "ObjFrmEnquiryHistory_Team", "Team"}, {"mnuTeamDashboard", "go_frmDash_Team", ""},
        {"mnuTeamMonthlyReport", "objfrmMonthlyReport_Team", "Team"},
        {"mnuAdhocReportsReport", "ObjFrmReport_Adhoc", "Adhoc"}, {"mnuAdhocEnquiryHistory", "ObjFrmEnquiryHistory_Adhoc", "Adhoc"},
        {"mnuAdhocReportsMIS", "go_frmMyMIS_Adhoc", "Adhoc"},
        {"mnuOrgQuotation", "ObjfrmOrg_Quotation", "Organization"}, {"mnuOrgEnquiryLead", "ObjFrmNewEnquiry_Org", "Organization"},
        {"mnuOrgAssignEnquiry", "ObjFrmAssign_Org", "Organization"}, {"mnuOrgFollowUp", "ObjFrmFollowUp_Org", "Organization"},
        {"mnuOrgClosure", "ObjFrmEnquiryStatus_Org", "Organization"}, {"mnuOrgReAssignEnquiry", "ObjFrmReAssignEnquiry", "Organization"},
        {"mnuOrgReOpenEnquiry", "ObjFrmReOpenEnquiry_Org", "Organization"}, {"mnuOrgSMS", "objfrmSMS", ""}, {"mnuOrgEmail", "objfrmEmail", ""},
        {"mnuOrgUploadEnquiry", "ObjFrmUploadEnquiry", "Organization"}, {"mnuOrgUploadCustomer", "ObjFrmUploadCustomer", ""},
        {"mnuOrgUploadBrand", "go_frmUploadBrand", ""}, {"mnuOrgUploadParameter", "ObjFrmUploadParameter", ""},
        {"mnuOrgReport", "ObjFrmReports", "Organization"}, {"mnuOrgMIS", "objfrmMyMIS_Org", "Organization"},
        {"mnuOrgEnquiryHistory", "ObjFrmEnquiryHistory_Org", "Organization"}, {"mnuOrgMonthlyReport", "objfrmMonthlyReport_Org", "Organization"},
        {"mnuEmployee", "ObjFrmEmployee", ""}, {"mnuTeam", "ObjFrmTeam", ""}, {"mnuCustomer", "ObjFrmCustomer", ""},
        {"mnuProduct", "ObjFrmProduct", ""}, {"mnuBrand", "go_objfrmBrand", ""}, {"mnuParameter", "ObjFrmParameter", ""},
        {"mnuTax", "ObjFrmTax", ""}, {"mnuTerms", "go_frmMasterTerms", ""}, {"mnuProfile", "ObjFrmProfileRights", ""},
        {"mnuControlPanel", "ObjFrmCpNew", ""}, {"mnuSysadminEncrypt", "go_frmEncrypt", ""}}

    ''' <summary>Keys that do a job rather than keep a screen in a slot (checked elsewhere or by their own message).</summary>
    Private Shared ReadOnly Jobs As String() = {"mnuMyReminder", "mnuMyProfile", "mnuMyDashboard", "mnuOrgReportDashboard",
        "mnuOrgUploadProduct", "mnuOrgUtilityUSearch", "mnuRegisteredTo", "mnuDBSetting", "mnuDataBackup", "mnuDataRestore",
        "mnuAttachBackup", "mnuAttachRestore", "mnuForceLogout", "mnuCreatedatabase", "mnuLitetoLicense", "mnuMigrateAccess2SQL",
        "mnuSysadminUpdateLastNo", "mnuSysadminRunScript", "mnuCurrentDatabaseVersion", "mnuDatabaseFrom1to2", "mnuDatabaseFrom2to3",
        "mnuDatabaseFrom3to4", "mnuDatabaseFrom4to5", "mnuDatabaseFrom5to6", "mnuDatabaseFrom6to7", "mnuDatabaseFrom7to8",
        "mnuDatabaseVersion8to9", "mnuDatabaseVersion9to10", "mnuHelpOnline", "mnuHelpGalbetiaIndia", "mnuHelpGalbetia",
        "mnuHelpQuotationTracker", "mnuHelpFreeSoftware", "mnuUserName", "mnuExit", "mnuWelcomeExit"}

    Private Shared Function Menu() As UltraToolbarsManager
        ' The toolbars manager is fetched from the current main window on every call, so it
        ' follows whichever window Session.Login left in BasCommon.ow_Main.
        Return DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
    End Function

    Private Shared Sub ClickKey(ByVal ps_Key As String)
        ' The manager is passed as the sender and the tool is looked up by its key, as the toolbar
        ' itself would raise the event.
        Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", Menu(), New ToolClickEventArgs(Menu().Tools(ps_Key)))
    End Sub

    Private Shared Function Slot(ByVal ps_Name As String) As Form
        ' GetField with default binding finds only public fields. A slot name that is not one
        ' returns Nothing, and the GetValue call then fails.
        Return DirectCast(GetType(ObjectForm).GetField(ps_Name).GetValue(Nothing), Form)
    End Function

    <Fact>
    Public Sub EveryEnabledKey_OpensItsScreenInItsScope()
        Session.Login()
        Dim lo_Failures As New List(Of String)
        Dim lo_Keys As New List(Of String)
        For li As Integer = 0 To Screens.GetLength(0) - 1
            ' The key is recorded before the enabled check. Disabled keys in Screens therefore
            ' still count as mapped in the sweep at the end.
            lo_Keys.Add(Screens(li, 0))
            If Not Menu().Tools(Screens(li, 0)).SharedProps.Enabled Then Continue For
            Dim ls_Key = Screens(li, 0), ls_Slot = Screens(li, 1), ls_Scope = Screens(li, 2)
            ' The messages shown while opening are kept so that a missing screen's failure text
            ' includes them.
            Dim lo_Messages = Ui.Run(Sub() ClickKey(ls_Key), DialogResult.OK)
            Dim lo_Form = Slot(ls_Slot)
            ' A slot holding a form that has already been disposed counts as no screen.
            If lo_Form Is Nothing OrElse lo_Form.IsDisposed Then
                lo_Failures.Add(ls_Key & ": no screen in " & ls_Slot & " " & String.Join("; ", lo_Messages))
                Continue For
            End If
            If lo_Form.MdiParent IsNot BasCommon.ow_Main Then lo_Failures.Add(ls_Key & ": not a child of the main window")
            If ls_Scope <> "" Then
                Dim ls_Got As String
                If TypeOf lo_Form Is frmQuotation Then
                    ' The scope enum has other names for the same four values: compare values.
                    Dim ll_Menu As Integer = DirectCast(lo_Form, frmQuotation).CallingMenu
                    ' For example, with scope "Team", CallingMenu must equal the value parsed for
                    ' "Team", and ls_Got then becomes "Team". Otherwise the raw number is
                    ' reported.
                    ls_Got = If(ll_Menu = CInt([Enum].Parse(GetType(frmQuotation.CallingMenuList), ls_Scope)), ls_Scope, ll_Menu.ToString())
                Else
                    ' The other screens keep their scope in CallingFrm, which is compared as text.
                    ls_Got = CStr(Member(lo_Form, "CallingFrm"))
                End If
                If ls_Got <> ls_Scope Then lo_Failures.Add(ls_Key & ": scope " & ls_Got & " instead of " & ls_Scope)
            End If
            ' DialogResult.Yes answers any confirmation raised while the screen closes.
            Ui.Run(Sub() lo_Form.Close(), DialogResult.Yes)
            ' The slot must be empty once its screen has closed. A form still referenced there is
            ' reported.
            If Slot(ls_Slot) IsNot Nothing Then lo_Failures.Add(ls_Key & ": " & ls_Slot & " not cleared on closing")
        Next
        ' No enabled key is left without a target.
        For Each lo_Tool In Menu().Tools.OfType(Of ButtonTool)()
            ' Only ButtonTool tools are swept. An enabled key found in neither Screens nor Jobs is
            ' reported as unmapped.
            If lo_Tool.SharedProps.Enabled AndAlso Not lo_Keys.Contains(lo_Tool.Key) AndAlso Not Jobs.Contains(lo_Tool.Key) Then lo_Failures.Add(lo_Tool.Key & ": not mapped")
        Next
        ' All failures are joined by line feeds into the single assertion message.
        Assert.True(lo_Failures.Count = 0, String.Join(vbLf, lo_Failures))
    End Sub

    <Fact>
    Public Sub Exit_ClearsTheSessionIDAndClosesTheMainWindow()
        Session.Login()
        Dim lo_Main = BasCommon.ow_Main
        BasCommon.gf_SetLicenseObject()
        Ui.Run(Sub() ClickKey("mnuExit"), DialogResult.OK)
        Assert.Equal("", CStr(clsDataStore.Access.GetSingleValue("SELECT usrSessionID FROM Employee WHERE empID = 1")))
        ' Either a disposed window or a hidden one is accepted as closed.
        Assert.True(lo_Main.IsDisposed OrElse Not lo_Main.Visible)
    End Sub

End Class
