' Trims the main form's menu to match the licensed edition and the login. The edition number in
' lg_Edition picks one fixed set of tools to hide, and a few rules then run for every edition.
' Next come the per-user rights check or the logout-timer switch-off, the window caption, the
' system-admin menu, the license-type-3 items and the lite-to-license entry. Almost every
' assignment sets Visible to False, so calling this again for another edition does not bring back
' tools an earlier call hid. The one exception is mnuSysadmin, which is set both ways.
Imports System.Data.SqlClient
Imports Microsoft.Win32

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "SetControlEdition"
    ''' <summary>
    ''' Sets menu visibility from lg_Edition, lg_LicenseType and ObjectForm.gl_EmpID. The steps run
    ''' in order and the last assignment to a tool wins. So the mnuSysadmin and license-type rules
    ''' near the end override anything set for those keys earlier, including anything
    ''' wp_CheckViewRights sets for them. Any exception raised partway ends the Try at once. The
    ''' remaining tools keep their current visibility, the caption is not updated, and the user only
    ''' sees a message box.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        ' Local copy of the edition, read once, so every branch below tests the same value.
        Dim lp_Edition As Long
        Me.Cursor = Cursors.WaitCursor
        Try


            ' Values with no Case below, such as 6 or 0, skip the Select entirely and get only the
            ' shared steps that follow it.
            lp_Edition = lg_Edition

            ''-------------------------------------
            ''1:Pro
            ''2 : Enterprise
            ''3 : Team Enterprise
            ''4 : Elite
            ''5 : Corporate
            ''6 : Pro (One Time)
            ''7 : Enterprise (One Time)
            ''Pro / Pro(One Time)          : Enquiry (Single User), Quotation (Singe User + Admin User)
            ''Enterprise / Enterprise      : Enquiry (Free No of Users), Quotation (User limit + Admin User)
            ''Team Enterprise              : Enquiry (Free No of Users), Quotation (User limit + Admin User (Same PC))
            ''Elite                        : Enquiry (Free No of Users + CRM), Quotation (User limit + Admin User)
            ''Corporate                    : Enquiry (Free No of Users + CRM), Quotation (Free No of Users)
            ''---------------------------------------
            Select Case lp_Edition
                ' Edition 1 hides the widest set, 38 tools in all. These include quotation,
                ' database setup, registration and tax menus that every other Case leaves alone.
                ' It is also the only Case that leaves mnuHelpFreeSoftware visible.
                Case 1
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyChangePassword").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReOpenEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamManager").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuAttachment").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyProfile").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuProfile").SharedProps.Visible = False
                    utmMenu.Tools("mnuForceLogout").SharedProps.Visible = False
                    utmMenu.Tools("mnuParameter").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeam").SharedProps.Visible = False
                    utmMenu.Tools("mnuCustomer").SharedProps.Visible = False
                    utmMenu.Tools("mnuTax").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyDashboard").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyQuotation").SharedProps.Visible = False
                    utmMenu.Tools("mnuDBSetting").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuCreatedatabase").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhoc").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgQuotation").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinator").SharedProps.Visible = False
                    utmMenu.Tools("mnuBrand").SharedProps.Visible = False
                    utmMenu.Tools("mnuTerms").SharedProps.Visible = False
                    utmMenu.Tools("mnuRegisteredTo").SharedProps.Visible = False
                ' Edition 2 hides the personal and organisation enquiry tools and the team tools.
                ' Unlike edition 3, it also hides both quotation menus, mnuTax, mnuProfile,
                ' mnuTerms and mnuCustomer.
                Case 2
                    utmMenu.Tools("mnuTeamManager").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeam").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyDashboard").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyChangePassword").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuAttachment").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhoc").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyQuotation").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgQuotation").SharedProps.Visible = False
                    utmMenu.Tools("mnuTax").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReOpenEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgSMS").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEmail").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Visible = False

                    ' This is the only place where the control panel is hidden, and it needs both
                    ' edition 2 and license type 3. For example, edition 2 with license type 3
                    ' loses mnuControlPanel here, and later also mnuData and mnuAttachment.
                    ' Edition 3 with license type 3 keeps mnuControlPanel.
                    If lg_LicenseType = 3 Then utmMenu.Tools("mnuControlPanel").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuProfile").SharedProps.Visible = False
                    utmMenu.Tools("mnuCustomer").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinator").SharedProps.Visible = False
                    utmMenu.Tools("mnuBrand").SharedProps.Visible = False
                    utmMenu.Tools("mnuTerms").SharedProps.Visible = False
                    utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Visible = False

               
                ' Edition 3 starts from much the same list as edition 2. It keeps mnuMyQuotation,
                ' mnuOrgQuotation, mnuTax, mnuProfile, mnuTerms and mnuControlPanel visible.
                Case 3
                    utmMenu.Tools("mnuTeamManager").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeam").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyDashboard").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyChangePassword").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMIS").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuAttachment").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhoc").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReOpenEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgSMS").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEmail").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinator").SharedProps.Visible = False
                    utmMenu.Tools("mnuBrand").SharedProps.Visible = False


                    ' These extra hides remove the lead, follow-up and closure entries and
                    ' mnuParameter. Edition 2 leaves all of them visible.
                    utmMenu.Tools("mnuMyEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyFollowUp").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuParameter").SharedProps.Visible = False
                    utmMenu.Tools("mnuCustomer").SharedProps.Visible = False
                    utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Visible = False

                ' Edition 7 hides exactly the same keys as edition 4 plus mnuDataRestore. A change
                ' to one of these two lists usually needs the same change in the other.
                Case 7 'Enterprise (One Time)

                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamManager").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinator").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhoc").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeam").SharedProps.Visible = False
                    utmMenu.Tools("mnuAttachment").SharedProps.Visible = False
                    utmMenu.Tools("mnuDataRestore").SharedProps.Visible = False


                    utmMenu.Tools("mnuMyEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyFollowUp").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False

                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUploadEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Visible = False

                ' Listed after Case 7, but the order of constant Case labels does not change which
                ' branch runs. Edition 4 keeps data restore available, while edition 7 does not.
                Case 4 'Elite


                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamManager").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinator").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhoc").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeam").SharedProps.Visible = False
                    utmMenu.Tools("mnuAttachment").SharedProps.Visible = False

                    utmMenu.Tools("mnuMyEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyFollowUp").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False

                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUploadEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Visible = False

                ' Edition 5 keeps the top-level team and coordinator menus and hides their lead,
                ' follow-up, closure, upload and report sub-items instead. It is the only Case
                ' that hides mnuAttachRestore. It also shares mnuDataRestore with edition 7.
                Case 5 '(Corporarte)

                    utmMenu.Tools("mnuAttachRestore").SharedProps.Visible = False
                    utmMenu.Tools("mnuDataRestore").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyFollowUp").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyReminder").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinatorLeads").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinatorFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuCoordinatorClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamLeads").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamFollowup").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamUpload").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuTeamEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuAdhocEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryLead").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgFollowUp").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgClosure").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReAssignEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgReOpenEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgSMS").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEmail").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUploadEnquiry").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Visible = False
                    utmMenu.Tools("mnuOrgUtility").SharedProps.Visible = False
                    utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Visible = False


            End Select

            ' Hidden after the Select for every edition, including values with no Case. Because of
            ' this, the mnuAttachment lines inside the Cases have no extra effect on the result.
            utmMenu.Tools("mnuAttachment").SharedProps.Visible = False

            ' A gl_EmpID of -1 takes the other branch: no view-rights check runs and the logout
            ' timer is switched off. Any other id gets the rights check, which runs on the menu
            ' already trimmed by edition.
            If ObjectForm.gl_EmpID <> -1 Then
                Call wp_CheckViewRights()
            Else
                ' The timer is only disabled here, never enabled. Its state for the non -1 path is
                ' left to other code.
                tmrlogout.Enabled = False
            End If

            ' The caption is the three product values joined with single spaces. It is only
            ' reached when everything above ran without an exception.
            Me.Text = Product_Name & " " & Product_Edition & " " & Product_Version
           

            ' Set after wp_CheckViewRights, so this decides the system-admin menu whatever that
            ' call did to it. It is shown only for the -1 id and hidden for all others.
            If ObjectForm.gl_EmpID = -1 Then
                utmMenu.Tools("mnuSysadmin").SharedProps.Visible = True
            Else
                utmMenu.Tools("mnuSysadmin").SharedProps.Visible = False
            End If

            ' License type 3 hides the data and attachment menus for every edition. It repeats the
            ' mnuAttachment hide from above, so that tool ends up hidden either way.
            If lg_LicenseType = 3 Then
                utmMenu.Tools("mnuData").SharedProps.Visible = False
                utmMenu.Tools("mnuAttachment").SharedProps.Visible = False
            End If
            ' Hidden on every path that reaches this line, whatever the edition, license type or
            ' user.
            utmMenu.Tools("mnuLitetoLicense").SharedProps.Visible = False
        Catch ex As Exception
            ' Any error is shown and then swallowed, so the caller gets no exception and cannot
            ' tell which steps ran. With the Critical style the box shows the error icon and
            ' "QuotationTracker" as its title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This sits after the Try block, so it runs both after success and after the Catch. That
        ' way the wait cursor set at the start does not stay on the form.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
