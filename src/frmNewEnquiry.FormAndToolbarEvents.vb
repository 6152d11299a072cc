#Region "Class Information"

'------------------------------------------------------------------------------------------------------------------------------------
' Class Name            :   QuotationTracker.frmNewEnquiry
'
' Type                  :   Visual Basic Class Module
'
' Dependencies          :   Inherits from System.Windows.Forms.Form
'
' Purpose               :   This screen is used to add/modify Lead information.
'------------------------------------------------------------------------------------------------------------------------------------

#End Region

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Drives the lead-entry screen: loading sets up the screen from the licence, edition and
    ''' calling-screen context, toolbar buttons and keyboard shortcuts run the same save, refresh,
    ''' search and customer-link routines, and a grid click or a typed lead number loads one lead.
    ''' State is shared through form-level fields. CallingFrm and lg_Edition pick the branches,
    ''' wl_Title_TeamID and wl_Title_empID hold the team and employee context that
    ''' wp_set_Title_onLoad writes and wp_Fill_Team_Common reads, and wl_enqID holds the lead that
    ''' wp_Retrieve loads. Closing resets the lead fields and clears the ObjectForm slot that
    ''' matches CallingFrm.
    ''' </summary>
    Private Sub wp_Fill_Team_Common()
        Try
            ' Only edition 5 works with a team combo as well as an employee combo. Other editions
            ' only preselect or unlock the employee combo.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"               'Leads of Own called from MyLeads
                        wp_Fill_My_team()           'Fill Combo first and then, set title
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True      'Enable Team combo -if All teams
                        Else
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                        End If
                        ' In the "My" context the employee is always the title employee and can
                        ' never be changed, whatever the team state.
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False
                    Case "Coordinator"
                        wp_Fill_Coordinator_team()
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True      'Enable to combo - if All Team
                        Else
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                        End If
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False
                    ' Here a title employee ID of 0 means no specific employee was chosen. The
                    ' team stays locked while the employee combo is opened with nothing selected.
                    Case "Team"           '" - All - " Case in Team Title
                        wp_Fill_Combo_Employee_By_TeamID_Team(wl_Title_TeamID)
                        cboTeam.SelectedValue = wl_Title_TeamID
                        cboTeam.Enabled = False
                        If wl_Title_empID = 0 Then
                            cboEmpAssignedTo.Enabled = True
                            cboEmpAssignedTo.SelectedIndex = -1
                        Else
                            cboEmpAssignedTo.SelectedValue = wl_Title_empID
                            cboEmpAssignedTo.Enabled = False
                        End If
                    Case "Organization"
                        ' Organization has three handled states: (-1,-1) means nothing chosen,
                        ' (team>=0, 0) means team only, and (team>=0, emp>=0) means both. For
                        ' example, team 3 with employee 0 locks team 3 and lets the user pick from
                        ' its employees. Any other pair, such as team -1 with employee 0, leaves
                        ' both combos as they were.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then        'Know Orgnization is > Team > employee
                            wp_Fill_Combo_Team()
                            cboTeam.Enabled = True
                            cboTeam.SelectedIndex = -1
                            cboEmpAssignedTo.SelectedIndex = -1
                            ' Until a team is picked, the employee list is filled blank rather
                            ' than with every employee.
                            wp_Fill_Combo_Employee_Blank()
                            cboEmpAssignedTo.Enabled = True
                            cboEmpAssignedTo.SelectedIndex = -1
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wp_Fill_Combo_Team()
                            cboTeam.SelectedValue = wl_Title_TeamID
                            ' The employee list is filled for the selected team before the
                            ' employee combo is opened, so it only offers that team's members.
                            wp_Fill_Combo_Employee_By_TeamID_Org(wl_Title_TeamID)
                            cboTeam.Enabled = False
                            cboEmpAssignedTo.Enabled = True
                            cboEmpAssignedTo.SelectedIndex = -1
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            wp_Fill_Combo_Team()
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                            wp_Fill_Combo_Employee_By_TeamID_Org(wl_Title_TeamID)
                            cboEmpAssignedTo.SelectedValue = wl_Title_empID
                            cboEmpAssignedTo.Enabled = False
                        End If
                End Select
            Else
                If CallingFrm = "My" Then       'Comming from MyEnquiry
                    cboEmpAssignedTo.SelectedValue = wl_Title_empID
                    cboEmpAssignedTo.Enabled = False
                Else
                    ' A title employee ID of -1 means the title is not tied to one employee, so
                    ' the user may choose.
                    If wl_Title_empID = -1 Then     'Comming from Title
                        cboEmpAssignedTo.Enabled = True
                        cboEmpAssignedTo.SelectedIndex = -1
                    Else
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus to txtRemarks first raises the Leave and Validating events of the control being
    ''' edited before wp_Save reads the fields. Rights are then reapplied so the button states match
    ''' the saved lead. Ctrl+S repeats this exact sequence.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            txtRemarks.Focus()

            wp_Save()
            wp_CheckRightsOnLoad()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' Deletion goes to wp_CheckCanDelete only when the lead is still open. Otherwise the
            ' user is told it is closed.
            If wf_CheckOpenEnquiry() = True Then
                wp_CheckCanDelete()
            Else
                MsgBox("Lead is already Won/Lost/Cancelled.", MsgBoxStyle.Critical, "QuotationTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True on every call, so btnDelete_Click always goes on to wp_CheckCanDelete.
    ''' </summary>
    Private Function wf_CheckOpenEnquiry() As Boolean
        Try

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

        End Try
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The Close button and the confirmed Escape key both close through here. Close raises the
    ''' Closing event, so frmNewEnquiry_closing runs its reset on both paths.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The caption is rebuilt each time the client area resizes, including when Load maximizes the
    ''' window. A CallingFrm value outside the four cases passes an empty title to gp_SetFormTitle.
    ''' </summary>
    Private Sub frmNewEnquiry_ClientSizeChanged(sender As Object, e As EventArgs) Handles Me.ClientSizeChanged
        Cursor = Cursors.WaitCursor
        Dim ls_Title As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    ls_Title = "My Lead"
                Case "Coordinator"
                    ls_Title = "Coordinator Lead"
                Case "Team"
                    ls_Title = "Team Lead"
                Case "Organization"
                    ls_Title = "Organization Lead"
            End Select
            '-- Set the form's caption bar --
            BasCommon.gp_SetFormTitle(Me, ls_Title)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub frmNewEnquiry_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Dim ll_msg As Long
            ' Escape asks for confirmation first, and the window only closes on Yes.
            If e.KeyValue = Keys.Escape Then
                ll_msg = MsgBox("Do you wish to close the window ?", vbQuestion + vbYesNo, "QuotationTracker")
                If ll_msg = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' KeyData carries every modifier, so only plain Ctrl plus the key matches.
                ' Ctrl+Shift+S, for example, does nothing. Each shortcut checks the Enabled and
                ' Visible state of its toolbar control, so the rights that hide or disable buttons
                ' also block their shortcuts.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then
                            wp_New(0)
                        End If
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then
                            txtRemarks.Focus()
                            wp_Save()
                            wp_CheckRightsOnLoad()
                        End If
                    Case Keys.Control Or Keys.R
                        If btnRefreshLead.Enabled And btnRefreshLead.Visible Then
                            wp_Refresh()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If
                    Case Keys.Control Or Keys.M
                        If tsddOptions.Enabled And tsddOptions.Visible Then
                            tsddOptions.ShowDropDown()
                        End If
                    Case Keys.Control Or Keys.L
                        If btnCustOpen.Enabled And btnCustOpen.Visible Then
                            wp_CustomerLink()
                        End If
                    ' Both the numeric-keypad plus and the main-keyboard plus open the add menu of
                    ' the active tab. The menu is anchored at offset (10,15) on that tab's menu
                    ' button.
                    Case Keys.Control Or Keys.Add, Keys.Control Or Keys.Oemplus
                        ' Only these four tabs have an add menu. On any other tab the shortcut is
                        ' ignored.
                        Select Case utcNewEnquiry.SelectedTab.Key
                            Case "EnqLeadContact"
                                If btnmnuContact.Enabled And btnmnuContact.Visible Then
                                    cmsContact.Show(btnmnuContact, 10, 15)
                                End If
                            Case "EHProductDetails"
                                If btnmnuPro.Enabled And btnmnuPro.Visible Then
                                    ContextMenuProduct.Show(btnmnuPro, 10, 15)
                                End If
                            Case "EHAttachment"
                                If btnmnuEnqAttachment.Enabled And btnmnuEnqAttachment.Visible Then
                                    cmsAttachment.Show(btnmnuEnqAttachment, 10, 15)
                                End If
                            Case "EHAttachments"
                                If btnmnuCmsAttachS.Enabled And btnmnuCmsAttachS.Visible Then
                                    cmsFTP.Show(btnmnuCmsAttachS, 10, 15)
                                End If
                        End Select
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmNewEnquiry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            Me.Text = ""
            Me.SearchBox.BringToFront()

            wp_CP_Settings()
            wp_setMaxDate()

            ' Licence type 1 shows the lead total. wp_setMaxDate treats every other type as a
            ' trial.
            If lg_LicenseType = 1 Then
                lblEnqTotal.Visible = True
            Else
                lblEnqTotal.Visible = False
            End If
            wp_SetCurrentMonth()
            wp_FillDateFilter_Combo()
            ' The date filter starts on the item whose value is 0.
            cboDateFilter.SelectedValue = 0

            ' The text-case conversion toolstrip items start hidden.
            toolstripLowerCase.Visible = False
            toolstripProperCase.Visible = False
            toolstripUpperCase.Visible = False
            toolstripCpPropercase.Visible = False
            toolstripCPuppercase.Visible = False
            toolstripCpLowercase.Visible = False

            wp_set_Title_onLoad()
            wp_SetIcon()

            '--Function for Rights check for current section/tool
            wp_CheckRightsOnLoad()

            '--Procedures
            wp_Fill_Load()
            wp_FillSearch_Combo()
            wp_FillSearch_Text()

            wp_grdEnquiryFill()
            wp_TableFormat()
            wp_AddTableStyles()
            wp_TableFormatLeadContact()
            wp_AddTableStyleLeadContact()

            wp_GetAttendedBy()

            'Security on Employee Combo ---
            Select Case CallingFrm
                ' Only the "My" context locks the employee combo outright. Team and Organization
                ' apply profile rights instead, and Coordinator gets neither here.
                Case "My"
                    cboEmpAssignedTo.Enabled = False
                Case "Team"
                    wp_GetProfileRights_AssignedTo()
                Case "Organization"
                    wp_GetProfileRights_AssignedTo()
            End Select

            ' "auto" is a placeholder for a new lead number. txtEnquiryNo_Enter clears it when the
            ' box gains focus.
            txtEnquiryNo.Text = "auto"
            txtAmount.Enabled = False
            txtStatus.Enabled = False

            ' The edition decides which tabs show. Only editions 4 and 5 create the mail and SMS
            ' employee objects here.
            Select Case lg_Edition
                Case 1, 6
                    utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                Case 2
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                Case 3
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                Case 4
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False

                    wo_EmailEmployee = New clsApp.Utility.Mail.Employee
                    wo_SMSEmployee = New clsApp.Utility.SMS.Employee

                Case 7
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    ' In editions 7 and 5, the two attachment tabs follow the wb_EnableAttachment
                    ' and wb_EnableAttachment_S flags rather than being fixed.
                    If wb_EnableAttachment = True Then utcNewEnquiry.VisibleTabs("EHAttachment").Visible = True Else utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    If wb_EnableAttachment_S = True Then utcNewEnquiry.VisibleTabs("EHAttachments").Visible = True Else utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                Case 5
                    If wb_EnableAttachment = True Then utcNewEnquiry.VisibleTabs("EHAttachment").Visible = True Else utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    If wb_EnableAttachment_S = True Then utcNewEnquiry.VisibleTabs("EHAttachments").Visible = True Else utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False

                    wo_EmailEmployee = New clsApp.Utility.Mail.Employee
                    wo_SMSEmployee = New clsApp.Utility.SMS.Employee
            End Select

            wp_SetControlEdition()
            wp_SetRemarkLength()

            ' The customer-visibility setting read here is what wp_CustomerLink later checks for
            ' edition 5.
            If lg_Edition = 5 Then          'Freight
                wp_GetShowCustomer()
                wp_Get_ReportTitle_Team()
            End If

            txtName.Focus()

            wp_DisableRefreshButton()

            wp_SetValues_CP()

            wp_SetReportTitle()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Being in Finally, this restores the cursor even when a load step throws.
            Cursor = Cursors.Arrow
        End Try



    End Sub

    ''' <summary>
    ''' Trial licences cap the enquiry date at the earlier of the licence expiry and today. An
    ''' expiry ten days ago caps it at the expiry date, while an expiry next month caps it at today.
    ''' Licence type 1 leaves MaxDate as it is. An ExpiryDate that CDate cannot convert throws, and
    ''' the error is shown by the Catch.
    ''' </summary>
    Private Sub wp_setMaxDate()
        Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType <> 1 Then                    'Trial
                If CDate(BasCommon.og_License.ExpiryDate) < Today.Date Then
                    dtpEnqDate.MaxDate = CDate(BasCommon.og_License.ExpiryDate)
                Else
                    dtpEnqDate.MaxDate = Today.Date
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills wl_Title_empID and wl_Title_TeamID for the calling context, and wp_Fill_Team_Common
    ''' reads them. The -1 values used here match the "all" branches there. In other editions, the
    ''' Team and Coordinator contexts leave the title fields untouched.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' The "My" context takes the logged-in employee from ObjectForm and starts
                        ' with all teams (-1).
                        wl_Title_empID = ObjectForm.gl_EmpID                               'Resume Title
                        ws_Title_empName = ObjectForm.gs_EmployeeName
                        wb_Title_Employee_ShowNoTeam = ObjectForm.gb_Employee_ShowNoTeam
                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "
                    Case "Coordinator"
                        wp_set_Coordinator_FirstEmployee()
                        wp_Set_Team_by_EmmployeeID()
                    Case "Team"
                        wp_set_Team_FirstTeam()
                    Case "Organization"
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1
                End Select
            Else
                Select Case CallingFrm
                    Case "My"
                        wl_Title_empID = ObjectForm.gl_EmpID
                        ws_Title_empName = ObjectForm.gs_EmployeeName
                    Case "Organization"
                        wl_Title_empID = -1
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lead in the current grid row. The ID is read from column 0 of CurrentRow, not from
    ''' e.RowIndex. An empty grid exits at once. A non-integer cell value makes CInt throw, and the
    ''' message is shown.
    ''' </summary>
    Private Sub grdNewEnquiry_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdNewEnquiry.CellClick
        Cursor = Cursors.WaitCursor
        Try
            If grdNewEnquiry.RowCount = 0 Then Exit Try
            ' In edition 5, while no lead is loaded (wl_enqID = 0), the team and employee combos
            ' are refilled before the first retrieval.
            If lg_Edition = 5 And wl_enqID = 0 Then
                wp_Fill_Combo_Team()
                wp_Fill_Combo_Employee()
            End If
            wp_Clear()
            wl_enqID = CInt(grdNewEnquiry(0, grdNewEnquiry.CurrentRow.Index).Value)

            wp_Retrieve()
            wp_CheckRightsOnGridClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub txtEnquiryNo_Enter(sender As Object, e As EventArgs) Handles txtEnquiryNo.Enter
        Try
            ' Clears the "auto" placeholder so the user can type a lead number straight away.
            If txtEnquiryNo.Text = "auto" Then txtEnquiryNo.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtEnquiryNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEnquiryNo.KeyPress
        Try
            ' Enter (character 13) loads the lead whose number is typed. The text must pass
            ' IsNumeric, or a message is shown and the text is selected for retyping.
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtEnquiryNo.Text) Then
                    If lg_Edition = 5 And wl_enqID = 0 Then
                        wp_Fill_Combo_Team()
                        wp_Fill_Combo_Employee()
                    End If
                    wl_enqID = txtEnquiryNo.Text
                    wp_Retrieve()
                    ' Focus returns and the text is selected, so the next number typed replaces
                    ' this one.
                    txtEnquiryNo.Focus()
                    txtEnquiryNo.SelectAll()
                Else
                    MsgBox("Invalid Lead No.", MsgBoxStyle.Information, "QuotationTracker")
                    txtEnquiryNo.SelectAll()
                    txtEnquiryNo.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmNewEnquiry_closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the customer and lead fields so no lead context stays in these fields after
            ' the window closes.
            wl_cusID = 0
            wl_enqID = 0
            wl_enqNumber = 0
            ' Clears the ObjectForm slot that matches CallingFrm, so that slot no longer points to
            ' this closed form.
            Select Case (CallingFrm)
                Case "My"
                    ObjectForm.ObjFrmNewEnquiry_My = Nothing
                Case "Team"
                    ObjectForm.ObjFrmNewEnquiry_TeamManager = Nothing
                Case "Coordinator"
                    ObjectForm.ObjFrmNewEnquiry_Coordinator = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmNewEnquiry_Org = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCustOpen_Click(sender As Object, e As EventArgs) Handles btnCustOpen.Click
        Try
            wp_CustomerLink()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is created before the rights check. Exit Sub inside Try still runs Finally, so it
    ''' is disposed on every path. Only edition 5 in the "My" context, with wl_ShowCustomer equal to
    ''' 0, is refused. The dialog receives the calling context, the lead contact table and the
    ''' visibility setting, and runs modally.
    ''' </summary>
    Private Sub wp_CustomerLink()
        Dim lfrm_Child As New frmEnquiryCustomer
        Try

            If wl_ShowCustomer = 0 And lg_Edition = 5 And CallingFrm = "My" Then
                MsgBox("You do not have the rights to link customer" & vbCrLf & _
                       "For more details contact administrator", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            lfrm_Child.CallingFrm = CallingFrm
            lfrm_Child.LeadContact = wodt_LeadContactDetail
            lfrm_Child.ShowCustomer = wl_ShowCustomer
            lfrm_Child.ShowDialog()

            ' In edition 5 the total is recounted after the dialog closes.
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lfrm_Child.Dispose()
        End Try
    End Sub

End Class
