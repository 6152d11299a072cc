Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown is raised only once, the first time the form is displayed.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

    ''' <summary>
    ''' The main menu's one click handler: each ButtonTool key calls the handler that fits it, or opens
    ''' its screen in the scope (CallingFrm / CallingMenu) whose slot that screen clears when it closes.
    ''' </summary>
    Private Sub utmMenu_ToolClick(ByVal sender As System.Object, ByVal e As ToolClickEventArgs) Handles utmMenu.ToolClick
        ' Every branch runs inside this Try, so an exception from a called handler, from
        ' wp_ShowChild, or from a form's constructor or its Load during Show ends here as a
        ' message box. A key that matches no Case falls through End Select and does nothing.
        Try
            ' Keys compare without case: the root tool gives the designer's spelling.
            Select Case utmMenu.Tools(e.Tool.Key).Key
                '-- My
                Case "mnuMyEnquiryLead" : tsmSelfEnquiry_Click(sender, e)
                ' Items routed to an existing click handler pass this event's sender and
                ' ToolClickEventArgs on unchanged, so those handlers receive the toolbar event's
                ' arguments rather than their own.
                Case "mnuMyFollowUp" : tsmMy_Followup_Click(sender, e)
                ' The lambda runs only when wp_ShowChild creates a new instance, so CallingFrm is
                ' set once, before Show and Load. Clicking an already open screen leaves its scope
                ' as it was.
                Case "mnuMyClosure" : wp_ShowChild(ObjectForm.ObjFrmEnquiryStatus_My, Sub(f) f.CallingFrm = "My")
                Case "mnuMyReminder" : tsmMy_Reminder_Click(sender, e)
                ' My re-assign and re-open have their own slots, separate from the Team and
                ' Organization ones, so the same screen can be open once per scope.
                Case "mnuMyUtilityReAssign" : wp_ShowChild(ObjectForm.go_frmReAssign_My, Sub(f) f.CallingFrm = "My")
                Case "mnuMyUtilityReOpen" : wp_ShowChild(ObjectForm.go_frmReOpen_My, Sub(f) f.CallingFrm = "My")
                Case "mnuMySMS" : tsmMy_UtilitySMS_Click(sender, e)
                Case "mnuMyEmail" : tsmMy_UtilityEmail_Click(sender, e)
                Case "mnuMyUploadEnquiry" : wp_ShowChild(ObjectForm.ObjFrmUploadEnquiry_My, Sub(f) f.CallingFrm = "My")
                Case "mnuMyQuotation" : tsmiQuotation_Click(sender, e)
                Case "mnuMyProfile" : tsmMy_Profile_Click(sender, e)
                Case "mnuMyReport" : tsmMyReports_Click(sender, e)
                Case "mnuMyMIS" : tsmMy_MIS_Click(sender, e)
                Case "mnuMyEnquiryHistory" : wp_ShowChild(ObjectForm.ObjFrmEnquiryHistory_My, Sub(f) f.CallingFrm = "My")
                Case "mnuMyDashboard" : tsmMy_Dashboard_Click(sender, e)
                Case "mnuMyMonthlyReport" : tsmiMyMonthlyReport_Click(sender, e)
                Case "mnuMyChangePassword" : tsmChangePassword_Click(sender, e)
                '-- Coordinator
                Case "mnuCoordinatorLeads" : wp_ShowChild(ObjectForm.ObjFrmNewEnquiry_Coordinator, Sub(f) f.CallingFrm = "Coordinator")
                ' Each role section passes its own CallingFrm text ("My", "Coordinator", "Team",
                ' "Adhoc", "Organization"), and each scope has a separate slot. For example,
                ' closure opened from My and from Coordinator gives two independent windows.
                Case "mnuCoordinatorFollowup" : wp_ShowChild(ObjectForm.ObjFrmFollowUp_Coordinator, Sub(f) f.CallingFrm = "Coordinator")
                Case "mnuCoordinatorClosure" : wp_ShowChild(ObjectForm.ObjFrmEnquiryStatus_Coordinator, Sub(f) f.CallingFrm = "Coordinator")
                ' Quotation screens take their scope as a frmQuotation.CallingMenuList value
                ' through CallingMenu, not as a CallingFrm string. T is inferred from the slot, so
                ' f has the slot's declared type.
                Case "mnuCoordinatorQuotation" : wp_ShowChild(ObjectForm.go_FrmQuotation_Coordinator, Sub(f) f.CallingMenu = frmQuotation.CallingMenuList.Coordinator)
                Case "mnuCoordinatorReportsReport" : wp_ShowChild(ObjectForm.ObjFrmReport_Coordinator, Sub(f) f.CallingFrm = "Coordinator")
                Case "mnuCoordinatorReportsMIS" : wp_ShowChild(ObjectForm.go_frmMIS_Coordinator, Sub(f) f.CallingFrm = "Coordinator")
                '-- Team Manager
                Case "mnuTeamLeads" : wp_ShowChild(ObjectForm.ObjFrmNewEnquiry_TeamManager, Sub(f) f.CallingFrm = "Team")
                ' The scope text here is "Team" even though the lead slot above carries a
                ' TeamManager suffix; the form receives the text passed, not the slot name.
                Case "mnuTeamAssignEnquiry" : wp_ShowChild(ObjectForm.ObjFrmAssign_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamFollowup" : wp_ShowChild(ObjectForm.ObjFrmFollowUp_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamClosure" : wp_ShowChild(ObjectForm.ObjFrmEnquiryStatus_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamQuotation" : wp_ShowChild(ObjectForm.go_FrmQuotation_Team, Sub(f) f.CallingMenu = frmQuotation.CallingMenuList.Team)
                Case "mnuTeamReAssignEnquiry" : wp_ShowChild(ObjectForm.ObjFrmReAssignEnquiry_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamReOpenEnquiry" : wp_ShowChild(ObjectForm.ObjFrmReOpenEnquiry_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamUploadLeads" : wp_ShowChild(ObjectForm.ObjFrmUploadEnquiry_Team, Sub(f) f.CallingFrm = "Team")
                Case "mnuTeamReport" : wp_ShowChild(ObjectForm.ObjFrmReport_Team, Sub(f) f.CallingFrm = "Team")
                ' Team MIS goes through a handler, while Coordinator and Adhoc MIS open their
                ' slots directly here.
                Case "mnuTeamMIS" : tsmTM_TeamMIS_Click(sender, e)
                Case "mnuTeamEnquiryHistory" : wp_ShowChild(ObjectForm.ObjFrmEnquiryHistory_Team, Sub(f) f.CallingFrm = "Team")
                ' No initializer is passed, so po_Init is Nothing and the dashboard opens without
                ' any scope set from this menu.
                Case "mnuTeamDashboard" : wp_ShowChild(ObjectForm.go_frmDash_Team)
                Case "mnuTeamMonthlyReport" : tsmiTeamMonthlyReport_Click(sender, e)
                '-- Adhoc
                Case "mnuAdhocReportsReport" : wp_ShowChild(ObjectForm.ObjFrmReport_Adhoc, Sub(f) f.CallingFrm = "Adhoc")
                Case "mnuAdhocEnquiryHistory" : wp_ShowChild(ObjectForm.ObjFrmEnquiryHistory_Adhoc, Sub(f) f.CallingFrm = "Adhoc")
                ' Adhoc MIS uses the go_frmMyMIS slot but sets its scope to "Adhoc".
                Case "mnuAdhocReportsMIS" : wp_ShowChild(ObjectForm.go_frmMyMIS_Adhoc, Sub(f) f.CallingFrm = "Adhoc")
                '-- Organization
                Case "mnuOrgQuotation" : wp_ShowChild(ObjectForm.ObjfrmOrg_Quotation, Sub(f) f.CallingMenu = frmQuotation.CallingMenuList.Organization)
                Case "mnuOrgEnquiryLead" : tsmOrg_Enquiry_Click(sender, e)
                Case "mnuOrgAssignEnquiry" : wp_ShowChild(ObjectForm.ObjFrmAssign_Org, Sub(f) f.CallingFrm = "Organization")
                Case "mnuOrgFollowUp" : tsmOrg_Followup_Click(sender, e)
                Case "mnuOrgClosure" : wp_ShowChild(ObjectForm.ObjFrmEnquiryStatus_Org, Sub(f) f.CallingFrm = "Organization")
                ' Organization re-assign goes through a handler, while re-open uses its Org slot
                ' directly.
                Case "mnuOrgReAssignEnquiry" : tsmReAssignEnquiry_Click(sender, e)
                Case "mnuOrgReOpenEnquiry" : wp_ShowChild(ObjectForm.ObjFrmReOpenEnquiry_Org, Sub(f) f.CallingFrm = "Organization")
                Case "mnuOrgSMS" : tsmOrg_SMS_Click(sender, e)
                Case "mnuOrgEmail" : tsmOrg_Email_Click(sender, e)
                Case "mnuOrgUploadEnquiry" : tsmOrg_Upload_Enquiry_Click(sender, e)
                Case "mnuOrgUploadCustomer" : tsmOrg_Upload_Customer_Click(sender, e)
                Case "mnuOrgUploadProduct" : tsmOrg_Upload_Product_Click(sender, e)
                ' Brand upload, brand and terms open with no initializer, so no scope is assigned
                ' from this handler.
                Case "mnuOrgUploadBrand" : wp_ShowChild(ObjectForm.go_frmUploadBrand)
                Case "mnuOrgUploadParameter" : tsmOrg_Upload_Parameter_Click(sender, e)
                Case "mnuOrgReport" : tsmOrg_Report_Click(sender, e)
                Case "mnuOrgMIS" : tsmOrg_MIS_Click(sender, e)
                Case "mnuOrgReportDashboard" : tsmDashBoard_Click(sender, e)
                Case "mnuOrgEnquiryHistory" : wp_ShowChild(ObjectForm.ObjFrmEnquiryHistory_Org, Sub(f) f.CallingFrm = "Organization")
                Case "mnuOrgMonthlyReport" : tsmiOrgMonthlyReport_Click(sender, e)
                '-- Master
                Case "mnuEmployee" : tsmOrg_Employee_Click(sender, e)
                Case "mnuTeam" : tsmOrg_Team_Click(sender, e)
                Case "mnuCustomer" : tsmOrg_Customer_Click(sender, e)
                Case "mnuProduct" : tsmOrg_Product_Click(sender, e)
                Case "mnuBrand" : wp_ShowChild(ObjectForm.go_objfrmBrand)
                Case "mnuParameter" : tsmOrg_Parameter_Click(sender, e)
                Case "mnuTax" : tsmOrg_Tax_Click(sender, e)
                Case "mnuTerms" : wp_ShowChild(ObjectForm.go_frmMasterTerms)
                '-- Admin
                Case "mnuProfile" : tsmOrg_Profile_Click(sender, e)
                Case "mnuRegisteredTo" : tsmRegisteredTo_Click(sender, e)
                Case "mnuDBSetting" : tsmOrg_INISetting_Click(sender, e)
                ' Handlers with a _1 suffix are called by their exact names; renaming one needs
                ' the matching change here.
                Case "mnuControlPanel" : tsmOrg_ControlPanel_Click_1(sender, e)
                Case "mnuDataBackup" : tsmOrg_Backup_Click(sender, e)
                Case "mnuDataRestore" : tsmOrg_Restore_Click(sender, e)
                Case "mnuAttachBackup" : tsmOrg_AttachBackup_Click(sender, e)
                Case "mnuAttachRestore" : tsmOrg_AttachRestore_Click(sender, e)
                Case "mnuForceLogout" : tsmiforcelogout_Click(sender, e)
                '-- Sysadmin
                Case "mnuCreatedatabase" : tsmOrg_CreateDatabase_Click(sender, e)
                ' This screen is built locally instead of through wp_ShowChild, so no field holds
                ' it. Every click adds another MDI child, and nothing here keeps a reference after
                ' Show.
                Case "mnuSysadminUpdateLastNo"
                    ' The screen keeps no slot, so each click opens one, as Force Logout does.
                    Dim lo_frmUpdateLastNo As New frmUpdateLastNo
                    ' MdiParent is set before Show so the form opens inside this window rather
                    ' than as a separate top-level one.
                    lo_frmUpdateLastNo.MdiParent = Me
                    lo_frmUpdateLastNo.Show()
                Case "mnuSysadminEncrypt" : wp_ShowChild(ObjectForm.go_frmEncrypt)
                Case "mnuCurrentDatabaseVersion" : tsmOrg_CurrentDatabaseVersion_Click_1(sender, e)
                Case "mnuDatabaseFrom1to2" : tsmOrg_Upgrade1to2_Click_1(sender, e)
                Case "mnuDatabaseFrom2to3" : tsmOrg_Upgrade2to3_Click_1(sender, e)
                Case "mnuDatabaseFrom3to4" : tsmOrg_Upgrade3to4_Click_1(sender, e)
                Case "mnuDatabaseFrom4to5" : tsmUpgradeFrom4To5_Click(sender, e)
                Case "mnuDatabaseFrom5to6" : tsmupgradedatabase5to6_Click(sender, e)
                Case "mnuDatabaseFrom6to7" : tsmupgradedatabase6to7_Click(sender, e)
                ' From version 8 onward each step calls wp_StartMigration with the target version,
                ' e.g. the 9-to-10 item passes 10. The keys change from "From" to "Version"
                ' wording at 8-to-9, so a new step's key must match the designer's key text.
                Case "mnuDatabaseFrom7to8" : wp_StartMigration(8)
                Case "mnuDatabaseVersion8to9" : wp_StartMigration(9)
                Case "mnuDatabaseVersion9to10" : wp_StartMigration(10)
                '-- Help: the program's own pages, with the edition's ?Source= tag where no handler holds the page
                Case "mnuHelpOnline" : tsmOrg_OnlineTutorialVideo_Click(sender, e)
                ' ExitUrl_Ext's result is concatenated straight after the page name with no
                ' separator added here, and the combined text is handed to wp_ProcessInfo.
                Case "mnuHelpGalbetiaIndia" : wp_ProcessInfo("http://in.galbetia.example/index.html" & clsApp.Application.ExitUrl_Ext())
                Case "mnuHelpGalbetia" : tsmOrg_Galbetia_Click(sender, e)
                Case "mnuHelpQuotationTracker" : tsmOrg_GalbetiaEQMS_Click(sender, e)
                Case "mnuHelpFreeSoftware" : wp_ProcessInfo("http://www.galbetia.example/software-products/index.html" & clsApp.Application.ExitUrl_Ext())
                '-- User
                Case "mnuExit", "mnuWelcomeExit" : ExitToolStripMenuItem_Click(sender, e)
            End Select
        Catch ex As Exception
            ' Only ex.Message is shown; the exception type, stack trace and inner exception are
            ' dropped, and the menu stays usable once the box is closed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a screen once, as the menu handlers do: a new instance is kept in its slot, given its scope by
    ''' po_Init before its Load runs, made an MDI child and shown; an open one is brought forward and maximized.
    ''' </summary>
    Private Sub wp_ShowChild(Of T As {Form, New})(ByRef po_Slot As T, Optional ByVal po_Init As Action(Of T) = Nothing)
        ' The only test is whether the slot holds a reference. Because po_Slot is ByRef, a new
        ' instance lands in the caller's field (e.g. ObjectForm.ObjFrmReport_Team), so the next
        ' click finds it there.
        If IsNothing(po_Slot) Then
            ' The New constraint allows this parameterless construction, and the Form constraint
            ' supplies MdiParent, Show, Focus and WindowState without late binding.
            po_Slot = New T
            ' po_Init runs before MdiParent is set and before Show, so the scope is already on the
            ' form when its Load runs.
            If po_Init IsNot Nothing Then po_Init(po_Slot)
            po_Slot.MdiParent = Me
            po_Slot.Show()
        Else
            ' Only an already open form is maximized; a newly created one keeps the WindowState it
            ' starts with.
            po_Slot.Focus()
            po_Slot.WindowState = FormWindowState.Maximized
        End If
    End Sub

End Class
