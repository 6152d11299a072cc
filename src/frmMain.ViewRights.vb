Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Builds the enabled state of every tool in utmMenu from scratch for the current profile. It
	''' first disables all tools, then turns back on a fixed set that every profile gets, then reads
	''' the ProfileRights rows for ObjectForm.gl_ProfileID and enables the tool mapped to each
	''' module whose prCanView is True. Each call starts from a full disable, so it can run again
	''' after the profile or its rights change, and the result depends only on the edition and the
	''' rows read at that time.
	''' </summary>
	Public Sub wp_CheckViewRights()
		
		
		'=================================
		'Disable All Menus
		'=================================
		Dim ldt_AccessTable As New DataTable
		' Declared for the For Each loop, but row values are read by index through ll_Row instead
		' of from this variable.
		Dim lrow_Row As DataRow
		' Row index kept in step with the For Each loop below; it starts at 0, and the increment
		' at the end of the loop body is the only place it moves.
		Dim ll_Row As Integer = 0
		
		Try
			
			' Every tool, top-level menus included, starts disabled, so any tool not re-enabled
			' below or by a matching right stays off. For example, a profile whose only row is
			' CUSTOMER with True ends with mnuCustomer on and mnuTax off.
			For i As Integer = 0 To utmMenu.Tools.Count - 1
				utmMenu.Tools(i).SharedProps.Enabled = False
			Next
			
			' Top-level menus are enabled for every profile; most items under them still depend on
			' the rights read below.
			utmMenu.Tools("mnuMy").SharedProps.Enabled = True
			utmMenu.Tools("mnuTeamManager").SharedProps.Enabled = True
			utmMenu.Tools("mnuOrganization").SharedProps.Enabled = True
			utmMenu.Tools("mnuMaster").SharedProps.Enabled = True
			utmMenu.Tools("mnuAdmin").SharedProps.Enabled = True
			utmMenu.Tools("mnuSetting").SharedProps.Enabled = True
			utmMenu.Tools("mnuData").SharedProps.Enabled = True
			utmMenu.Tools("mnuSysadmin").SharedProps.Enabled = True
			
			' The help entries are never tied to a profile right.
			utmMenu.Tools("mnuHelp").SharedProps.Enabled = True
			utmMenu.Tools("mnuHelpOnline").SharedProps.Enabled = True
			utmMenu.Tools("mnuHelpGalbetiaIndia").SharedProps.Enabled = True
			utmMenu.Tools("mnuHelpGalbetia").SharedProps.Enabled = True
            utmMenu.Tools("mnuHelpQuotationTracker").SharedProps.Enabled = True
			utmMenu.Tools("mnuHelpFreeSoftware").SharedProps.Enabled = True
			
			' The exit and user tools stay usable whatever the profile allows, so a user with no
			' rights can still leave.
			utmMenu.Tools("mnuExit").SharedProps.Enabled = True
			utmMenu.Tools("mnuUserIcon").SharedProps.Enabled = True
			utmMenu.Tools("mnuUserName").SharedProps.Enabled = True
			
			' These report, utility and upload group entries are on for all profiles; the
			' individual report and upload items are enabled per module further down.
			utmMenu.Tools("mnuMyReports").SharedProps.Enabled = True
			utmMenu.Tools("mnuMyUtility").SharedProps.Enabled = True
			utmMenu.Tools("mnuMyUpload").SharedProps.Enabled = True
			
			utmMenu.Tools("mnuTeamReports").SharedProps.Enabled = True
			
			utmMenu.Tools("mnuOrgReports").SharedProps.Enabled = True
			utmMenu.Tools("mnuOrgUtility").SharedProps.Enabled = True
			utmMenu.Tools("mnuOrgUpload").SharedProps.Enabled = True
			
			utmMenu.Tools("mnuTeamUpload").SharedProps.Enabled = True
			
			utmMenu.Tools("mnuAttachment").SharedProps.Enabled = True
			
			utmMenu.Tools("mnuAdhoc").SharedProps.Enabled = True
			utmMenu.Tools("mnuReports").SharedProps.Enabled = True
			
			' The welcome tools are also outside the rights check.
			utmMenu.Tools("mnuWelcome").SharedProps.Enabled = True
			utmMenu.Tools("mnuWelcomeExit").SharedProps.Enabled = True
			
			' The reminder tool depends on edition alone, not on a profile right. ENTERPRISE,
			' CORPORATE and ENTERPRISE_TRIAL enable it, and any other edition leaves it disabled
			' from the first loop.
			Select Case modLogin.lg_Edition
				Case Edition.ENTERPRISE, Edition.CORPORATE
					utmMenu.Tools("mnuMyReminder").SharedProps.Enabled = True
				Case Edition.ENTERPRISE_TRIAL
					utmMenu.Tools("mnuMyReminder").SharedProps.Enabled = True
			End Select
			utmMenu.Tools("mnuTeamUtility").SharedProps.Enabled = True
			
			' The coordinator menu and its reports group are on for every profile; each
			' coordinator item follows its own COORDINATOR_* right below.
			utmMenu.Tools("mnuCoordinator").SharedProps.Enabled = True
			utmMenu.Tools("mnuCoordinatorReports").SharedProps.Enabled = True
			
			' These three were already disabled by the first loop. They stay off unless a
			' CONTROL_PANEL row with prCanView True turns them on below.
			utmMenu.Tools("mnuUpgradeDatabaseVersion").SharedProps.Enabled = False
			utmMenu.Tools("mnuSysadminRunScript").SharedProps.Enabled = False
			utmMenu.Tools("mnuSysadminEncrypt").SharedProps.Enabled = False
			
			
			' Each row pairs a module ID with a view flag for this profile. A profile with no rows
			' ends with only the fixed set above enabled.
			Dim ls_Sql As String = "SELECT modID, prCanView from ProfileRights WHERE profID = " & ObjectForm.gl_ProfileID
			' The whole result set is held in a DataTable before any right is applied; if the
			' query fails, the catch is reached with only the fixed set enabled.
			ldt_AccessTable = clsDataStore.Access.FillStatement(ls_Sql)
			
			Dim ll_ModID As Long
			Dim lb_CanView As Boolean
			' Rights only ever enable tools. A row with prCanView False, an unmatched modID or a
			' duplicate row changes nothing, so a later False row for a module cannot undo an
			' earlier True one.
			For Each lrow_Row In ldt_AccessTable.Rows
				' Values are read by position ll_Row rather than from lrow_Row. This holds only
				' while ll_Row is incremented once at the end of every pass, so a Continue or
				' early jump added inside the loop would make later rows read the wrong record.
				ll_ModID = ldt_AccessTable.Rows(ll_Row).Item("modID")
				' With Option Strict Off the field is converted implicitly. A DBNull in modID or
				' prCanView raises a conversion error that ends the loop in the catch, so the rows
				' after it are never applied.
				lb_CanView = ldt_AccessTable.Rows(ll_Row).Item("prCanView")
				
				' Each case compares modID with a PR_Modules member and enables one named tool.
				' ORG_UTILITIES enables two tools and CONTROL_PANEL enables three.
				Select Case ll_ModID
					Case PR_Modules.PARAMETER
						If lb_CanView = True Then
							utmMenu.Tools("mnuParameter").SharedProps.Enabled = True
						End If
					Case PR_Modules.EMPLOYEE
						If lb_CanView = True Then
							utmMenu.Tools("mnuEmployee").SharedProps.Enabled = True
						End If
					Case PR_Modules.TEAM
						If lb_CanView = True Then
							utmMenu.Tools("mnuTeam").SharedProps.Enabled = True
						End If
					Case PR_Modules.PRODUCT
						If lb_CanView = True Then
							utmMenu.Tools("mnuProduct").SharedProps.Enabled = True
						End If
					Case PR_Modules.BRAND
						If lb_CanView = True Then
							utmMenu.Tools("mnuBrand").SharedProps.Enabled = True
						End If
					Case PR_Modules.TERMS
						If lb_CanView = True Then
							utmMenu.Tools("mnuTerms").SharedProps.Enabled = True
						End If
					Case PR_Modules.CUSTOMER
						If lb_CanView = True Then
							utmMenu.Tools("mnuCustomer").SharedProps.Enabled = True
						End If
					Case PR_Modules.TAX
						If lb_CanView = True Then
							utmMenu.Tools("mnuTax").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_LEAD
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgEnquiryLead").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_ASSIGN
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgAssignEnquiry").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_FOLLOW_UP
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgFollowUp").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_CLOSURE
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgClosure").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_RE_ASSIGNMENT
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgReAssignEnquiry").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_RE_OPEN
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgReOpenEnquiry").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_QUOTATION_PREPARE
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyQuotation").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_UPLOAD_PRODUCT
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgUploadProduct").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_UPLOAD_BRAND
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgUploadBrand").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_UPLOAD_CUSTOMER
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgUploadCustomer").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_UPLOAD_ENQUIRY_LEAD
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgUploadEnquiry").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_UPLOAD_PARAMETER
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgUploadParameter").SharedProps.Enabled = True
						End If
					Case PR_Modules.DATABACKUP
						If lb_CanView = True Then
							utmMenu.Tools("mnuDataBackup").SharedProps.Enabled = True
						End If
					Case PR_Modules.DATARESTORE
						If lb_CanView = True Then
							utmMenu.Tools("mnuDataRestore").SharedProps.Enabled = True
						End If
					Case PR_Modules.BACKUP_ATTACH
						If lb_CanView = True Then
							utmMenu.Tools("mnuAttachBackup").SharedProps.Enabled = True
						End If
					Case PR_Modules.RESTORE_ATTACH
						If lb_CanView = True Then
							utmMenu.Tools("mnuAttachRestore").SharedProps.Enabled = True
						End If
					Case PR_Modules.PROFILE
						If lb_CanView = True Then
							utmMenu.Tools("mnuProfile").SharedProps.Enabled = True
						End If
					' One right opens both the organisation report tool and the organisation
					' search utility.
					Case PR_Modules.ORG_UTILITIES
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgReport").SharedProps.Enabled = True
							utmMenu.Tools("mnuOrgUtilityUSearch").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_REPORTS
						' The inner Select has only Case Else, so every edition takes the same
						' branch and the outcome rests on prCanView alone.
						Select Case lg_Edition ' Release 3.2
							Case Else
								If lb_CanView = True Then
									utmMenu.Tools("mnuMyReport").SharedProps.Enabled = True
								End If
						End Select 'End - Release 3.2
					Case PR_Modules.MY_LEAD
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyEnquiryLead").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_CHANGE_PASS
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyChangePassword").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_REGISTERED
						If lb_CanView = True Then
							utmMenu.Tools("mnuRegisteredTo").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_ENQUIRY_HISTORY
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgEnquiryHistory").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_EMAIL
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgEmail").SharedProps.Enabled = True
						End If
					Case PR_Modules.ORG_SMS
						If lb_CanView = True Then
							utmMenu.Tools("mnuOrgSMS").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_FOLLOW_UP
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyFollowUp").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_CLOSURE
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuMyClosure").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.MY_MIS
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyMIS").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_ENQUIRY_HISTORY
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyEnquiryHistory").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_DASHBOARD
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyDashboard").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_SMS
						If lb_CanView = True Then
							utmMenu.Tools("mnuMySMS").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_EMAIL
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyEmail").SharedProps.Enabled = True
						End If
					Case PR_Modules.MY_PROFILE
						If lb_CanView = True Then
							utmMenu.Tools("mnuMyProfile").SharedProps.Enabled = True
						End If
                    ' The team rights map one to one onto team tools, in the same way as the My
                    ' and Org rights above.
                    Case PR_Modules.TEAM_CLOSURE
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamClosure").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_ASSIGN
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamAssignEnquiry").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_RE_ASSIGNMENT
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamReAssignEnquiry").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_RE_OPEN
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamReOpenEnquiry").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_REPORTS
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamReport").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_MIS
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamMIS").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_ENQUIRY_HISTORY
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamEnquiryHistory").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.ADHOC_HISTORY
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuAdhocEnquiryHistory").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.ORG_MIS
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuOrgMIS").SharedProps.Enabled = True
                        End If

                    ' The pairing in the next three cases is as coded: ORG_MAILLING enables
                    ' mnuControlPanel, UPGRADE enables mnuCreatedatabase, and CONTROL_PANEL
                    ' enables the upgrade, run-script and encrypt tools.
                    Case PR_Modules.ORG_MAILLING 'These modules are handled seperately based on request from customers for giving rights to controlpanel, createdatabase and upgradedatabase
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuControlPanel").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.UPGRADE
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuCreatedatabase").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.CONTROL_PANEL
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuUpgradeDatabaseVersion").SharedProps.Enabled = True
                            utmMenu.Tools("mnuSysadminRunScript").SharedProps.Enabled = True
                            utmMenu.Tools("mnuSysadminEncrypt").SharedProps.Enabled = True
                        End If

                    Case PR_Modules.TEAM_DASHBOARD
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamDashboard").SharedProps.Enabled = True
                        End If

                    Case PR_Modules.MY_UPLOAD
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuMyUploadEnquiry").SharedProps.Enabled = True
                        End If
                    ' The monthly report rights are separate for the My, Team and Organization
                    ' levels, so a profile can see one level without the others.
                    Case PR_Modules.MY_MONTHLY_REPORT
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuMyMonthlyReport").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.TEAM_MONTHLY_REPORT
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuTeamMonthlyReport").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.ORG_MONTHLY_REPORT
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuOrgMonthlyReport").SharedProps.Enabled = True
                        End If


                    ' The force-logout tool is governed by the CHECK_ADMIN_TANK right.
                    Case PR_Modules.CHECK_ADMIN_TANK
                        If lb_CanView = True Then
                            utmMenu.Tools("mnuForceLogout").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.ORG_QUOTATION
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuOrgQuotation").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.SETTINGS
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuDBSetting").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.ORG_DASHBOARD
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuOrgReportDashboard").SharedProps.Enabled = True
                        End If

					' Each COORDINATOR_* right enables one coordinator tool; the coordinator menu
					' itself is already on for every profile.
					Case PR_Modules.COORDINATOR_LEAD
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorLeads").SharedProps.Enabled = True
                        End If

					Case PR_Modules.COORDINATOR_FOLLOWUP
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorFollowup").SharedProps.Enabled = True
                        End If

					Case PR_Modules.COORDINATOR_CLOSURE
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorClosure").SharedProps.Enabled = True
                        End If

					Case PR_Modules.COORDINATOR_REPORT
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorReportsReport").SharedProps.Enabled = True
                        End If

					Case PR_Modules.TEAM_LEAD
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuTeamLeads").SharedProps.Enabled = True
                        End If

					Case PR_Modules.TEAM_FOLLOWUP
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuTeamFollowup").SharedProps.Enabled = True
                        End If

					Case PR_Modules.ADHOC_REPORT
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuAdhocReportsReport").SharedProps.Enabled = True
                        End If
					Case PR_Modules.COORDINATOR_QUOTATION
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorQuotation").SharedProps.Enabled = True
                        End If
					Case PR_Modules.TEAM_QUOTATION
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuTeamQuotation").SharedProps.Enabled = True
                        End If
					Case PR_Modules.COORDINATOR_MIS
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuCoordinatorReportsMIS").SharedProps.Enabled = True
                        End If

					Case PR_Modules.UPLOAD_LEAD
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuTeamUploadLeads").SharedProps.Enabled = True
                        End If

					Case PR_Modules.ADHOC_MIS
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuAdhocReportsMIS").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.MY_UTILITY_REASSIGN
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuMyUtilityReAssign").SharedProps.Enabled = True
                        End If
                    Case PR_Modules.MY_UTILITY_REOPEN
                        If (lb_CanView = True) Then
                            utmMenu.Tools("mnuMyUtilityReOpen").SharedProps.Enabled = True
                        End If
                End Select
                ' This must stay the last statement of the loop body so the index matches the row
                ' taken by For Each. For a table of three rows it reads 0, 1 and 2 and ends at 3.
                ll_Row = ll_Row + 1
            Next lrow_Row

            ' Clearing these locals has no effect on the menus; the enabled states set above
            ' remain as they are.
            ls_Sql = vbNullString
            ldt_AccessTable = Nothing
            ll_ModID = Nothing
            lb_CanView = Nothing
            lrow_Row = Nothing
            ll_ModID = Nothing
            lb_CanView = Nothing
        Catch ex As Exception
            ' An error partway through leaves the menu half-built. Tools enabled before the
            ' failure stay on, the rest stay disabled, and the user sees only this message, with
            ' no retry here.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
	
End Class
