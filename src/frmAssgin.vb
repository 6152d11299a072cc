' Lists unassigned leads (Enquiry rows with enqStatus_syscID 0 and empID 0) in a grid, lets the
' user tick rows, asks a modal dialog for an employee (and a team in edition 5), writes that pair
' onto every ticked row, and can then send the employee a mail and an SMS. Load first fixes the
' title context (CallingFrm plus wl_Title_TeamID and wl_Title_empID), then applies rights, fills
' the grid and builds the search combos. The same title context adds the team filter to three SQL
' builders: wp_Fill_AssignGrid, wp_Search and wp_Fill. wl_empId, wl_teamID and wl_LeadCount carry
' the chosen assignee and the updated-row count from wp_AssignLead into wp_UpdateEnquiry and the
' notifiers. CallingFrm must be set before the form loads, because Load and Closing branch on it.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Public Class frmAssgin
    Implements ITransaction
    ''' <summary>
    ''' Lead id of the grid's current row, set by the cell-click handler; wp_Clear resets it to 0.
    ''' </summary>
    Dim wl_enqID As Long
    ''' <summary>
    ''' Employee that ticked leads are assigned to. The employee combo sets it, and the assign
    ''' dialog overwrites it. A value of 0 or less makes wp_AssignLead skip the update, and wp_Clear
    ''' sets it back to 0.
    ''' </summary>
    Dim wl_empId As Long
    Dim wl_GridEmpId As Long
    ''' <summary>
    ''' Rights flags, filled only by wf_CheckModuleRights in wp_CheckRightsOnLoad when the user is
    ''' not the super user (profile -1); until then they keep their Boolean default of False.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    Dim wl_ModID As Long
    ''' <summary>
    ''' Mouse position inside the search panel at the last left-button press; the MouseMove handler
    ''' uses it as the drag anchor.
    ''' </summary>
    Dim ll_mloc As Point = New Point
    ''' <summary>
    ''' Backing store for CallingFrm. "Team" and "Organization" choose the rights module, the title
    ''' text, the SQL team filter and which ObjectForm slot is cleared on close. Any other value
    ''' skips all of those branches.
    ''' </summary>
    Dim ls_callingfrm As String
    ''' <summary>
    ''' Number of rows that wp_UpdateEnquiry updated in the last assignment; it is put into the mail
    ''' subject, the mail body and the SMS text.
    ''' </summary>
    Dim wl_LeadCount As Long
    ''' <summary>
    ''' Title context. In Team mode wl_Title_empID is set to 0, which turns on the team filter.
    ''' wl_Title_TeamID is the team whose leads are shown, and in Organization mode -1 means no team
    ''' filter.
    ''' </summary>
    Dim wl_Title_empID As Long
    Dim ws_Title_empName As String
    Dim wl_Title_TeamID As Long
    Dim ws_Title_TeamName As String
    ''' <summary>
    ''' Team written to Enquiry.tID together with the employee. It is read from the dialog only in
    ''' edition 5, otherwise it keeps its last value, which is 0 after wp_Clear.
    ''' </summary>
    Dim wl_teamID As Long
    ''' <summary>
    ''' Signature texts read from system settings by wp_SetValues_CP at load, only in edition 5;
    ''' DBNull is stored as an empty string.
    ''' </summary>
    Dim ws_CP_MailSignature_Employee As String
    Dim ws_CP_SMSSignature_Employee As String

#Region "Assign_New_Save_Close"
    ''' <summary>
    ''' Set by the code that opens this form, before it is shown, because frmAssgin_Load reads it
    ''' while building the title, the rights and the grid query.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            CallingFrm = Me.ls_callingfrm
        End Get
        Set(ByVal Value As String)
            Me.ls_callingfrm = Value
        End Set
    End Property
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Ctrl+S in frmAssgin_KeyDown reaches the same wp_save path, but only while this button is
    ''' enabled and visible.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form raises frmAssign_closing, which clears the shared ObjectForm references to
    ''' this instance.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Styles the grid by column position, so the positions must match the SELECT order in
    ''' wp_Fill_AssignGrid and wp_Search. Column 0 is the tick-box column and is not part of the
    ''' query. The bound columns follow: 1 enqID, 2 enqDate, 3 time, 4 enqName, 5 contact person, 6
    ''' amount, 7 address, 8 telephone, 9 email, 10 team, 11 empID and 12 Region. Adding or
    ''' reordering a selected column shifts every index below.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            Me.grdAssginEnquiry.ColumnHeadersDefaultCellStyle.Font = New  _
            Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With Me.grdAssginEnquiry
                .Columns(0).HeaderText = "Select"
                .Columns(0).Width = 50
                .Columns(0).ReadOnly = False
                .Columns(0).Resizable = DataGridViewTriState.False
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderText = "Lead No."
                .Columns(1).Width = 120
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The name "EnqID" is what wp_UpdateEnquiry and the cell-click handler use to read
                ' the lead id, so this method must run after each rebind, before those lookups.
                .Columns(1).Name = "EnqID"
                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 90
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).Name = "Date"
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Name"
                .Columns(4).Width = 170
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Name = "CustomerName"
                .Columns(5).HeaderText = "Contact Person"
                .Columns(5).Width = 170
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Amount"
                .Columns(6).Width = 170
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).Name = "Amount"

                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                ' Only the edition 5 query joins Team for a real name; the other editions select
                ' '' AS Team, so the column is hidden there.
                If lg_Edition = 5 Then
                    .Columns(10).HeaderText = "Team"
                    .Columns(10).Width = 100
                    .Columns(10).ReadOnly = True
                    .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(10).Name = "Team"
                Else
                    .Columns(10).Visible = False
                End If
                .Columns(11).Visible = False
                .Columns(12).Visible = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sends one UPDATE per ticked row, copying the current wl_empId and wl_teamID into that row's
    ''' Enquiry record and counting the rows. For example, three ticked rows, employee 12 and team 4
    ''' give three updates and wl_LeadCount = 3. If an update throws partway, the rows already
    ''' written stay updated and the success message is skipped.
    ''' </summary>
    Private Sub wp_UpdateEnquiry()
        Try

            ' The count restarts at zero, so the notifiers report only this batch.
            wl_LeadCount = 0
            For Each row As DataGridViewRow In grdAssginEnquiry.Rows()
                If row.Cells(0).Value = True Then
                    wl_enqID = clsDataStore.Access.UpdateStatement("Update Enquiry set empID = " & wl_empId & ", tID= " & wl_teamID & " Where enqID = " & row.Cells("EnqID").Value)
                    wl_LeadCount = wl_LeadCount + 1

                End If
            Next
            MsgBox("Leads Assigned.", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Moving focus to other controls takes it off the grid, which ends any tick-box edit in
    ''' progress, so wf_Isvalid and wp_UpdateEnquiry read the final tick values.
    ''' </summary>
    Private Sub wp_save()
        Try
            Me.txtNoOfEnquiry.Focus()
            Me.chkbxSelectAll.Focus()
            If wf_Isvalid() = True Then
                If wl_GridEmpId > 0 Then
                    MsgBox("Lead is already Assign.", MsgBoxStyle.Exclamation, "QuotationTracker")
                    ErrAssignEnquiry.SetError(grdAssginEnquiry, "Lead is already Assign")

                Else
                    chkbxSelectAll.Focus()
                    wp_AssignLead()
                End If


            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the assignment. It opens the details dialog modally, takes the employee, the team
    ''' (edition 5 only) and the notify choices from it, and proceeds only when the employee id is
    ''' positive and the team id is not negative. The order matters: the update and the
    ''' notifications read wl_empId and wl_LeadCount before wp_Clear resets them. The refill then
    ''' drops the newly assigned rows, because the grid query keeps only rows with empId 0.
    ''' </summary>
    Private Sub wp_AssignLead()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim lo_AssignDetails_Frm = New frmAssignDetails
            Dim lb_Employee_Mail As Boolean
            Dim lb_Employee_SMS As Boolean

            ' The dialog is told which mode opened this form, and its reason input is turned off
            ' because assigning needs no reason.
            lo_AssignDetails_Frm.pCallingFrm = Me.CallingFrm
            lo_AssignDetails_Frm.pIsReasonEnable = False

            lo_AssignDetails_Frm.Text = "Assign Details"

            lo_AssignDetails_Frm.ShowDialog()


            Me.wl_empId = lo_AssignDetails_Frm.pEmpID

            ' Outside edition 5 the team is not taken from the dialog, so wl_teamID keeps its
            ' previous value, normally 0 after wp_Clear.
            If lg_Edition = 5 Then
                Me.wl_teamID = lo_AssignDetails_Frm.pTeamID
            End If

            lb_Employee_Mail = lo_AssignDetails_Frm.pEmployeeMail
            lb_Employee_SMS = lo_AssignDetails_Frm.pEmployeeSMS

            If wl_teamID >= 0 And wl_empId > 0 Then
                wp_UpdateEnquiry()
                wp_Notify(lb_Employee_SMS, lb_Employee_Mail)
                wp_Clear()
                wp_Fill_AssignGrid()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is restored after the Try block, so it returns to the arrow even when an
        ' exception was reported.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Delete_AssignLeads()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Temp As DataTable
        Dim lr_Enquiry As DataRow
        Dim li_index As Long
        Try
            MsgBox(gs_PendingMSG, MsgBoxStyle.Critical, "Contoso Support")
            Exit Sub

            Dim ll_enqID As Long
            For Each row As DataGridViewRow In grdAssginEnquiry.Rows()
                If row.Cells(0).Value = True Then
                    ll_enqID = row.Cells("enqID").Value
                    lr_Enquiry = ldt_Temp.Rows.Find(ll_enqID)
                    li_index = ldt_Temp.Rows.IndexOf(lr_Enquiry)
                    If li_index = -1 Then
                        Continue For
                    Else

                        lr_Enquiry.Delete()
                    End If


                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts every Enquiry row whose empID is the selected employee, whatever its status, and
    ''' shows the total in txtNoOfEnquiry. A DBNull total shows as blank.
    ''' </summary>
    Private Sub wp_RetrieveTotalAssign()
        Try
            Dim ls_sql As String
            Dim ldt_Enquiry As DataTable = New DataTable


            ls_sql = "SELECT count (*) as Total FROM Enquiry where empID = " & wl_empId
            ldt_Enquiry = clsDataStore.Access.FillStatement(ls_sql)
            If IsDBNull(ldt_Enquiry.Rows(0).Item("Total")) = True Then
                Me.txtNoOfEnquiry.Text = ""
            Else
                Me.txtNoOfEnquiry.Text = ldt_Enquiry.Rows(0).Item("Total")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' For any user other than the super user (profile -1), ties the Save button to the Modify
    ''' right; the super user leaves the button as it is.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            'check current user profile rights for Adding
            If ObjectForm.gl_ProfileID <> -1 Then ' Super user
                If bw_Modify = True Then
                    Me.btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    Me.btnSave.Enabled = False
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#Region "WF,WP,FN ...."

    ''' <summary>
    ''' Binds the search result to the grid as a new data source and clears the default selection,
    ''' so no row looks picked. The caller restyles the columns afterwards.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try

            Dim ldt_assign As DataTable

            ldt_assign = clsDataStore.Access.FillStatement(ls_SQL)

            grdAssginEnquiry.DataSource = ldt_assign
            Me.grdAssginEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Form Load Setting"
    ''' <summary>
    ''' Sets the toolbar icon, tooltip and title text from the edition and CallingFrm. In
    ''' Organization mode the team name is shown only when wl_Title_TeamID is 0 or more. After load
    ''' it is -1, so the title reads as all unassigned leads. In Team mode a team id of 0, for
    ''' example when the user leads no active team, leaves the title text unchanged.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try


            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "Team"
                        Me.tspIcon.Image = My.Resources.Team2022
                        Me.tspIcon.ToolTipText = "Team"

                        If Me.wl_Title_TeamID <> 0 Then
                            Me.tsptitle.Text = "Team Assign" & vbNewLine & Me.ws_Title_TeamName

                        End If

                    Case "Organization"
                        Me.tspIcon.Image = My.Resources.OrgMenu2018a
                        Me.tspIcon.ToolTipText = "Organization"

                        If Me.wl_Title_TeamID >= 0 Then
                            Me.tsptitle.Text = "Organization Assign" & vbNewLine & Me.ws_Title_TeamName
                        Else
                            Me.tsptitle.Text = "Organization Assign" & vbNewLine & " - ALL Un-Assigned Leads - "
                        End If

                End Select
            Else
                Me.tspIcon.Image = My.Resources.OrgMenu2018a
                Me.tspIcon.ToolTipText = "Organization"
                Me.tsptitle.Text = "Un-Assigned Leads"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies the shared background colour to the form and toolbar, and gives each search group
    ''' area a gradient from that colour to white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try

            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
            Me.ultragrpSearch.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.ultragrpSearch.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.ultragrpSearch.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.ultragrpSearch.HeaderExpandedAppearance.BackColor2 = Color.White
            Me.ultragrpSearch.ContentAreaAppearance.BackColor = gc_BackColor
            Me.ultragrpSearch.ContentAreaAppearance.BackColor2 = Color.White

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Only edition 1 changes the layout: it hides the text and combo search inputs, moves the name
    ''' search and buttons up, and sizes the search group. Editions 2 and 3 and the rest keep the
    ''' designer layout.
    ''' </summary>
    Private Sub wp_SetContorlEdition()
        Try

            Select Case lg_Edition
                Case 1 To 3
                    Select Case lg_Edition
                        Case 1

                            Me.lblCustomername.Location = New Point(14, 18)
                            Me.txtCusName.Location = New Point(95, 15)

                            Me.lblSearchCombo.Visible = False
                            Me.cboSearchCombo.Visible = False
                            Me.cboSearchValue.Visible = False
                            Me.lblSearchText.Visible = False
                            Me.cboSearchText.Visible = False
                            Me.txtSearchValue.Visible = False

                            Me.btnSearch.Location = New Point(134, 49)
                            Me.btnShowAll.Location = New Point(208, 49)
                            ' The height is set while the group is expanded, so it becomes the
                            ' expanded height, and the group is then collapsed again.
                            Me.ultragrpSearch.Expanded = True
                            Me.ultragrpSearch.Height = 118
                            Me.ultragrpSearch.Expanded = False
                        Case 2
                        Case 3

                    End Select


            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Interface Members"
    ''' <summary>
    ''' Returns True when at least one row's tick cell is True, clearing any grid error. Otherwise
    ''' it shows a message, sets the error icon on the grid and returns False. If an exception is
    ''' caught, the function ends without a Return, so it yields the Boolean default, False, and the
    ''' save stops.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Dim bo_EnquiryHasBeenSelected As Boolean = False
        Try

            For Each row As DataGridViewRow In Me.grdAssginEnquiry.Rows()
                If row.Cells(0).Value = True Then
                    bo_EnquiryHasBeenSelected = True
                    Exit For
                End If
            Next

            If bo_EnquiryHasBeenSelected = False Then
                MsgBox("Select a Lead to Assign.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrAssignEnquiry.SetError(grdAssginEnquiry, "Select a Lead to Assign.")
                Return False
            End If
            ErrAssignEnquiry.SetError(grdAssginEnquiry, "")

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Resets the assignment state. The ids become 0 (Nothing for a Long), the count box is
    ''' emptied, every row is unticked and the grid error is cleared. Rights are then re-applied, so
    ''' button states return to what the profile allows.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            Me.txtNoOfEnquiry.Text = ""
            wl_enqID = Nothing

            wl_teamID = Nothing
            wl_empId = Nothing

            ' Unchecking the select-all box raises its CheckedChanged handler, which also unticks
            ' every row when the box was checked. The loop below covers the case where it was
            ' already unchecked.
            Me.chkbxSelectAll.CheckState = CheckState.Unchecked
            Me.grdAssginEnquiry.ClearSelection()
            ErrAssignEnquiry.SetError(grdAssginEnquiry, "")
            For Each row As DataGridViewRow In Me.grdAssginEnquiry.Rows()
                row.Cells(0).Value = False
            Next

            wp_CheckRightsOnLoad()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Builds the list of text search fields as a local table. The ID values 1 to 8 are what
    ''' wp_Search maps to Enquiry columns, so an ID here must match a branch there.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim lr_searchtext As DataRow
        Dim ldt_searchtext As DataTable = New DataTable

        Try

            ldt_searchtext.Columns.Add().ColumnName = "ID"

            ldt_searchtext.Columns.Add().ColumnName = "SearchByText"
            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 0
            lr_searchtext("SearchByText") = "(none)"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 1
            lr_searchtext("SearchByText") = "Contact Person"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 2
            lr_searchtext("SearchByText") = "Address"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 3
            lr_searchtext("SearchByText") = "Telephone"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 4
            lr_searchtext("SearchByText") = "Mobile"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 5
            lr_searchtext("SearchByText") = "Email"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 6
            lr_searchtext("SearchByText") = "Website"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 7
            lr_searchtext("SearchByText") = "Reffered By"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            lr_searchtext = ldt_searchtext.NewRow
            lr_searchtext("ID") = 8
            lr_searchtext("SearchByText") = "Notes"
            ldt_searchtext.Rows.Add(lr_searchtext)
            lr_searchtext = Nothing

            ' Sorting the default view and copying it with ToTable gives a table already in
            ' display order; "(none)" sorts first because "(" comes before letters.
            ldt_searchtext.DefaultView.Sort = "SearchByText ASC"
            ldt_searchtext = ldt_searchtext.DefaultView.ToTable

            ' Editions 2 and 3 pass the same three values to gp_RemoveRow_SearchCombo, so both end
            ' up with the same shorter list; the other editions keep all nine rows.
            Select Case lg_Edition
                Case 2 To 3
                    Select Case lg_Edition
                        Case 2
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 4)
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 6)
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 7)
                        Case 3
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 4)
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 6)
                            gp_RemoveRow_SearchCombo(ldt_searchtext, 7)

                    End Select
            End Select

            Me.cboSearchText.DataSource = ldt_searchtext

            Me.cboSearchText.ValueMember = "ID"
            Me.cboSearchText.DisplayMember = "SearchByText"
            ' No item is selected, so txtSearchValue adds no condition in wp_Search until the user
            ' picks a field.
            Me.cboSearchText.SelectedIndex() = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds the list of combo search categories. IDs 1 to 7 pick the value list in
    ''' cboSearchCombo_SelectionChangeCommitted and the Enquiry column in wp_Search, so the three
    ''' places must agree.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim lr_searchcombo As DataRow
        Dim ldt_searchcombo As DataTable = New DataTable

        Try

            ldt_searchcombo.Columns.Add().ColumnName = "ID"
            ldt_searchcombo.Columns.Add().ColumnName = "SearchByCombo"
            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 0
            lr_searchcombo("SearchByCombo") = "(none)"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 1
            lr_searchcombo("SearchByCombo") = "Customer"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 2
            lr_searchcombo("SearchByCombo") = "Customer Type"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 3
            lr_searchcombo("SearchByCombo") = "Region"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 4
            lr_searchcombo("SearchByCombo") = "Source"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 5
            lr_searchcombo("SearchByCombo") = "Priority"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 6
            lr_searchcombo("SearchByCombo") = "Stage"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            lr_searchcombo = ldt_searchcombo.NewRow
            lr_searchcombo("ID") = 7
            lr_searchcombo("SearchByCombo") = "Lead Type"
            ldt_searchcombo.Rows.Add(lr_searchcombo)
            lr_searchcombo = Nothing

            ldt_searchcombo.DefaultView.Sort = "SearchByCombo ASC"
            ldt_searchcombo = ldt_searchcombo.DefaultView.ToTable


            ' Each edition drops its own set of entries. Editions 4 and 7 drop only the entry
            ' passed as 7. Editions 5 and 6 fall inside the outer range but match no inner case,
            ' so they keep the full list, and so do editions outside 2 to 7.
            Select Case lg_Edition
                Case 2 To 7
                    Select Case lg_Edition
                        Case 2
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 1)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 2)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 3)

                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 5)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 6)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 7)

                        Case 3

                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 2)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 3)

                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 5)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 6)
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 7)

                        Case 4
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 7)
                        Case 7
                            gp_RemoveRow_SearchCombo(ldt_searchcombo, 7)

                    End Select
            End Select

            Me.cboSearchCombo.DataSource = ldt_searchcombo

            Me.cboSearchCombo.ValueMember = "ID"
            Me.cboSearchCombo.DisplayMember = "SearchByCombo"
            Me.cboSearchCombo.SelectedIndex() = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active employees into cboEmployee. The LEFT JOIN to Enquiry repeats an employee once
    ''' per lead, and DISTINCT folds those rows back to one each. When a tID condition is added,
    ''' employees with no lead on that team are dropped, because their joined tID is NULL. The
    ''' refresh button runs this method.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Try
            Dim ls_SQL As String

            ls_SQL = ""
            ls_SQL = " SELECT Distinct(emp.empID), emp.empName " & _
                    " FROM Employee emp LEFT JOIN Enquiry ON Enquiry.empID=emp.empID " & _
                    " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " "

            If lg_Edition = 5 Then
                If Me.CallingFrm = "Team" Then
                    If Me.wl_Title_empID = 0 Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & Me.wl_Title_TeamID
                    End If
                ElseIf Me.CallingFrm = "Organization" Then
                    If Me.wl_Title_empID = 0 Then
                        ls_SQL = ls_SQL
                    ElseIf Me.wl_Title_TeamID >= 0 = False Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & Me.wl_Title_TeamID

                    End If
                End If
            End If


            ' ORDER BY is appended last, after any optional condition, so the statement stays
            ' valid in every branch.
            ls_SQL = ls_SQL & " ORDER BY empName ASC"

            Me.cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboEmployee.DisplayMember = "empName"
            Me.cboEmployee.ValueMember = "empID"
            If cboEmployee.Items.Count > 0 Then

                Me.cboEmployee.SelectedIndex = 0

                Me.cboEmployee.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub


    ''' <summary>
    ''' Reloads the grid with unassigned leads: status 0 and empId 0. The two editions select the
    ''' same twelve columns in the same order, and non-5 editions put an empty Team placeholder in
    ''' the tenth place so the column positions in wp_AddTableStyles hold. In edition 5, Team mode
    ''' always filters by the title team. Organization mode filters only when the title team is 0 or
    ''' more, so -1 shows every team. For example, team 4 adds " AND Enquiry.tID =4". Rows are
    ''' listed newest id first.
    ''' </summary>
    Private Sub wp_Fill_AssignGrid()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try
            If lg_Edition = 5 Then
                ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " & _
                         " Team.tName, Enquiry.empID, Region.usrcName As [Region] " & _
                         "FROM (Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                         "WHERE Enquiry.enqStatus_syscID=0 And Enquiry.empId =0 "

            Else
                ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " & _
                         " '' AS Team, Enquiry.empID, Region.usrcName As [Region] " & _
                         "FROM Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID " & _
                         "WHERE Enquiry.enqStatus_syscID=0 And Enquiry.empId =0 "

            End If

            If lg_Edition = 5 Then
                Select Case Me.CallingFrm
                    Case "Team"
                        If Me.wl_Title_empID = 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        End If
                    Case "Organization"
                        If Me.wl_Title_TeamID >= 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        Else
                            ls_sql = ls_sql

                        End If

                End Select
            End If


            ls_sql = ls_sql & " order By Enquiry.enqId desc"

            Me.grdAssginEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.grdAssginEnquiry.ClearSelection()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Recomputes the window title on every client-size change. A CallingFrm other than Team or
    ''' Organization passes an empty title.
    ''' </summary>
    Private Sub frmAssgin_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Title As String = ""
        Try
            Select Case Me.CallingFrm
                Case "Team"
                    ls_Title = "Team Assign"
                Case "Organization"
                    ls_Title = "Organization Assign"
            End Select
            gp_SetFormTitle(Me, ls_Title)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+S and Ctrl+F run save and the search
    ''' toggle only when their buttons are enabled and visible, so the shortcuts respect the same
    ''' rights as the buttons.
    ''' </summary>
    Private Sub frmAssgin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyValue = Keys.Escape Then
                Dim ll_Msg As Long
                ll_Msg = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If ll_Msg = MsgBoxResult.Yes Then

                    wp_Close()

                End If
            End If

            If e.Control = True Then

                Select Case e.KeyData
                    Case (Keys.Control Or Keys.S)

                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_save()
                        End If
                    Case (Keys.Control Or Keys.F)
                        If btnShowSearch.Enabled = True And btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        End If


                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The order matters. wp_set_Title_onLoad must run before wp_SetIcon and wp_Fill_AssignGrid,
    ''' because both read the title team id it sets. Rights are applied before the data loads, and
    ''' the search combos are built before the edition layout hides some of them.
    ''' </summary>
    Private Sub frmAssgin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            Me.Text = ""
            Me.chkbxSelectAll.Focus()
            Me.ultragrpSearch.BringToFront()

            wp_set_Title_onLoad()
            wp_SetIcon()

            wp_CheckRightsOnLoad()

            wp_Fill_AssignGrid()
            wp_AddTableStyles()
            wp_FillSearch_Combo()
            wp_FillSearch_Text()
            wp_SetContorlEdition()

            ' The New button is hidden for every edition; wp_Clear is still reached through save
            ' and the title dialog.
            Me.btnNew.Visible = False

            If lg_Edition = 5 Then
                wp_SetValues_CP()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sends notifications only in edition 5: first mail, then SMS, each only when its flag is
    ''' True. Both read wl_empId and wl_LeadCount, so this must run before wp_Clear.
    ''' </summary>
    Private Sub wp_Notify(ByVal Employee_SMS As Boolean, ByVal Employee_Mail As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then

                If Employee_Mail = True Then
                    wp_Notify_Employee_Mail()
                End If

                If Employee_SMS = True Then
                    wp_Notify_Employee_SMS()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Looks up the employee's name and e-mail by wl_empId and mails a count of the new leads. For
    ''' example, 3 leads give the subject ending "3 New Leads have been Assigned to you.". A null or
    ''' empty address sends nothing. An employee id with no row makes Rows(0) throw, which is shown
    ''' as an error message.
    ''' </summary>
    Private Sub wp_Notify_Employee_Mail()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_send_mail_objec As clsApp.Utility.Mail.Employee = New clsApp.Utility.Mail.Employee
            Dim ldt_employee As DataTable = New DataTable
            Dim ls_employeeAddress As String
            Dim ls_employeeName As String
            Dim ls_Subject As String
            Dim ls_MailBody As String
            Dim ls_sql As String

            ls_sql = " SELECT empName, empEmail, empEmailLead FROM EMPLOYEE WHERE empID= " & Me.wl_empId
            ldt_employee = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_employee.Rows(0).Item("empName")) Then
                ls_employeeName = ""
            Else
                ls_employeeName = ldt_employee.Rows(0).Item("empName")
            End If

            If IsDBNull(ldt_employee.Rows(0).Item("empEmail")) Then
                ls_employeeAddress = ""
            Else
                ls_employeeAddress = ldt_employee.Rows(0).Item("empEmail")
            End If

            If ls_employeeAddress <> "" Then

                ls_Subject = "QuotationTracker : " & Me.wl_LeadCount & " New Leads have been Assigned to you."

                ls_MailBody = "Hi " & ls_employeeName & "," & vbCrLf & vbCrLf & wl_LeadCount & " New Leads have been assigned to you." & vbCrLf & vbCrLf & "Login to QuotationTracker for more details " & vbCrLf & vbCrLf & "QuotationTracker"

                lo_send_mail_objec.SendMail(ls_employeeAddress, ls_Subject, ls_MailBody)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Looks up the employee's mobile number by wl_empId and sends an SMS with the lead count. A
    ''' null or empty number sends nothing, and a missing employee row raises an exception that is
    ''' shown as a message.
    ''' </summary>
    Private Sub wp_Notify_Employee_SMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lo_send_SMS_objec As clsApp.Utility.SMS.Employee = New clsApp.Utility.SMS.Employee
            Dim ldt_employee As DataTable = New DataTable
            Dim ls_employeeMobileNo As String
            Dim ls_Message As String
            Dim ls_sql As String

            ls_sql = " SELECT empMobileNo, empSMSLead FROM EMPLOYEE WHERE empID= " & Me.wl_empId
            ldt_employee = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_employee.Rows(0).Item("empMobileNo")) Then
                ls_employeeMobileNo = ""
            Else
                ls_employeeMobileNo = ldt_employee.Rows(0).Item("empMobileNo")
            End If

            If ls_employeeMobileNo <> "" Then
                ls_Message = Me.wl_LeadCount & " New Leads have been assigned to you." & vbNewLine & "Login to QuotationTracker for more details. " & vbNewLine & vbNewLine & "QuotationTracker"
                lo_send_SMS_objec.SendSMS(ls_employeeMobileNo, ls_Message)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies the profile rights. The super user (profile -1) skips everything and keeps the
    ''' designer button states. Otherwise module 47 (Team) or 9 (Organization) fills the three
    ''' flags, and the Add right sets both New and Save. Save is then forced off when Add and Modify
    ''' are both False, and on when both are True; mixed values keep the Add result. For example,
    ''' Add True with Modify False leaves Save enabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            'check current user profile rights for Adding
            If ObjectForm.gl_ProfileID <> -1 Then ' Super user
                Dim ls_sql As String
                Dim lb_CanView As Boolean

                If Me.CallingFrm = "Team" Then
                    wf_CheckModuleRights(47, Me.bw_Add, Me.bw_Modify, Me.bw_Delete)
                ElseIf Me.CallingFrm = "Organization" Then
                    wf_CheckModuleRights(9, Me.bw_Add, Me.bw_Modify, Me.bw_Delete)
                End If

                If bw_Add = False Then
                    Me.btnNew.Enabled = False
                    Me.btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    Me.btnNew.Enabled = True
                    Me.btnSave.Enabled = True

                End If
                If bw_Modify = False And bw_Add = False Then
                    Me.btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    Me.btnSave.Enabled = True
                End If

                ' The Add Employee button follows the view right on module 2 for this profile.
                ls_sql = "SELECT prCanView FROM ProfileRights WHERE modID = " & 2 & " AND profID = " & ObjectForm.gl_ProfileID
                lb_CanView = clsDataStore.Access.GetSingleValue(ls_sql)

                If lb_CanView = True Then

                    Me.btnAddEmployee.Enabled = True

                Else

                    Me.btnAddEmployee.Enabled = False

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the picked employee into wl_empId and shows how many leads that employee already has.
    ''' The assign dialog later replaces this value, so it affects only the count box.
    ''' </summary>
    Private Sub cboEmployee_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectionChangeCommitted
        Try

            Me.wl_empId = Me.cboEmployee.SelectedValue
            wp_RetrieveTotalAssign()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Remembers the current row's lead id through the "EnqID" column name, so wp_AddTableStyles
    ''' must already have named that column. An empty grid exits early, resetting the cursor itself
    ''' because that path skips the final reset.
    ''' </summary>
    Private Sub grdAssginEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAssginEnquiry.CellClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If grdAssginEnquiry.RowCount = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            Me.wl_enqID = CType(grdAssginEnquiry("EnqID", grdAssginEnquiry.CurrentRow.Index).Value, Integer)
            ErrAssignEnquiry.SetError(grdAssginEnquiry, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Clears the shared ObjectForm references to this form, including the one for its mode, so
    ''' later checks of those references find Nothing instead of a closed form.
    ''' </summary>
    Private Sub frmAssign_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmAssign = Nothing
            Select Case Me.CallingFrm
                Case "Team"
                    ObjectForm.ObjFrmAssign_Team = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmAssign_Org = Nothing

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebuilds the grid query from the same base and team filter as wp_Fill_AssignGrid, then adds
    ''' the user's filters through ClsConditionBuilder. With showAll True, only the base and team
    ''' filter apply. A search text rejected by BasCommon.HasSpecialChr sets an error on its box and
    ''' returns before the grid changes; the Finally block still restores the cursor.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_SQL As String
        Try
            Me.Cursor = Cursors.WaitCursor


            If lg_Edition = 5 Then
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " & _
                       " Team.tName, Enquiry.empID, Region.usrcName AS [Region] " & _
                       "FROM (Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                       "WHERE Enquiry.enqStatus_syscID=0 And Enquiry.empId =0 "
            Else
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " & _
                       " '' as Team, Enquiry.empID, Region.usrcName AS [Region] " & _
                       "FROM Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID " & _
                       "WHERE Enquiry.enqStatus_syscID=0 And Enquiry.empId =0 "
            End If


            If lg_Edition = 5 Then
                If Me.CallingFrm = "Team" Then
                    If Me.wl_Title_empID = 0 Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & Me.wl_Title_TeamID
                    End If
                ElseIf Me.CallingFrm = "Organization" Then
                    If Me.wl_Title_TeamID >= 0 Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & Me.wl_Title_TeamID
                    Else
                        ls_SQL = ls_SQL
                    End If
                End If
            End If

            lo_ConditionBuilder.BaseQuery = ls_SQL

            If showAll = False Then

                If Me.txtCusName.Text <> "" Then
                    If BasCommon.HasSpecialChr(Me.txtCusName.Text) Then
                        Me.ErrAssignEnquiry.SetError(Me.txtCusName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                        Return
                    Else
                        Me.ErrAssignEnquiry.SetError(Me.txtCusName, "")
                    End If
                    lo_ConditionBuilder.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtCusName.Text.Replace("'", "''"), , True)
                Else
                    Me.ErrAssignEnquiry.SetError(Me.txtCusName, "")
                End If

                If Me.txtSearchValue.Text <> "" Then
                    If BasCommon.HasSpecialChr(Me.txtSearchValue.Text) Then
                        Me.ErrAssignEnquiry.SetError(Me.txtSearchValue, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                        Return
                    Else
                        ErrAssignEnquiry.SetError(Me.txtSearchValue, "")
                    End If

                    ' The text filter needs a field in cboSearchText. An ID of 1 to 8 picks the
                    ' Enquiry column matched with Contains; "(none)" (0) or no selection adds no
                    ' condition.
                    Dim localValue1 = Me.cboSearchText.SelectedValue
                    If localValue1 = 1 Then 'Contact Person 
                        lo_ConditionBuilder.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 2 Then 'Address 
                        lo_ConditionBuilder.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 3 Then 'TelePhone 
                        lo_ConditionBuilder.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 4 Then 'Mobile 
                        lo_ConditionBuilder.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 5 Then 'Email 
                        lo_ConditionBuilder.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 6 Then 'Website 
                        lo_ConditionBuilder.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 7 Then 'Reffered By 
                        lo_ConditionBuilder.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    ElseIf localValue1 = 8 Then 'Notes 
                        lo_ConditionBuilder.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Me.txtSearchValue.Text.Replace("'", "''"), , True)
                    End If
                End If

                ' The combo filter is applied only when a value is picked in cboSearchValue.
                ' cboSearchCombo's ID then picks which Enquiry foreign-key column must equal that
                ' value.
                If IsNothing(Me.cboSearchValue.SelectedValue) = False Then
                    Dim localValue = Me.cboSearchCombo.SelectedValue

                    If localValue = 1 Then 'Customer
                        lo_ConditionBuilder.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 2 Then 'Customer Type 
                        lo_ConditionBuilder.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 3 Then 'Region 
                        lo_ConditionBuilder.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 4 Then 'Source 
                        lo_ConditionBuilder.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 5 Then 'Priority 
                        lo_ConditionBuilder.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 6 Then 'Stage 
                        lo_ConditionBuilder.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)

                    ElseIf localValue = 7 Then 'Lead Type 
                        lo_ConditionBuilder.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, Me.cboSearchValue.SelectedValue, , True)
                    End If
                End If

            End If

            ' The builder returns the base query with the added conditions. ORDER BY is appended
            ' after it so that it stays at the end.
            ls_SQL = lo_ConditionBuilder.GetQuery
            ls_SQL = ls_SQL & " order by Enquiry.enqID desc"

            wp_FillSearchData(ls_SQL)
            wp_AddTableStyles()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_SQL = Nothing
            lo_ConditionBuilder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Runs the search with showAll True, so typed or picked filters are ignored but the lead
    ''' status and team filters still apply.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            wp_Search(True)
            Me.grdAssginEnquiry.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub cboEmployee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectedIndexChanged
        Try

            ErrAssignEnquiry.SetError(cboEmployee, "")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a single employee form. It is created as an MDI child of ow_Main when the shared
    ''' reference is Nothing; otherwise the open one is focused.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = ow_Main
                ObjectForm.ObjFrmEmployee.Show()

            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the employee list and blanks the count box, since the count belonged to the previous
    ''' selection.
    ''' </summary>
    Private Sub btnRefreshEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Try
            wp_Fill()
            Me.txtNoOfEnquiry.Text = String.Empty
            cboEmployee.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or unticks every grid row to match the box; the Indeterminate state changes nothing.
    ''' </summary>
    Private Sub chkbxSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxSelectAll.CheckedChanged
        Try
            If Me.chkbxSelectAll.CheckState = CheckState.Checked Then
                For Each row As DataGridViewRow In Me.grdAssginEnquiry.Rows()
                    row.Cells(0).Value = True
                Next
            End If

            If Me.chkbxSelectAll.CheckState = CheckState.Unchecked Then
                For Each row As DataGridViewRow In Me.grdAssginEnquiry.Rows()
                    row.Cells(0).Value = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The toolbar renderers can be assigned only after InitializeComponent has created the
        ' strips.
        TlStrip.Renderer = New ClsToolbarRenderer
        toolstripMoreDetail.Renderer = New ClsToolbarRenderer
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try

            wp_ShowSearch()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the search panel. When shown, it is expanded and placed 600 pixels left of the
    ''' toolbar's right edge and 10 below its top, and focus goes to the name box; when hidden,
    ''' focus returns to the grid.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If ultragrpSearch.Visible = False Then
                Me.ultragrpSearch.Visible = True
                Me.ultragrpSearch.Expanded = True
                Me.ultragrpSearch.Location = New Point(Me.TlStrip.Right - 600, Me.TlStrip.Top + 10)
                Me.txtCusName.Focus()
            Else
                Me.ultragrpSearch.Visible = False
                Me.grdAssginEnquiry.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub ultragrpSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultragrpSearch.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Drags the panel with the left button. e.Location is relative to the panel, so the offset
    ''' from the press point is added to its location. For example, pressing at (20,5) and moving to
    ''' (50,15) shifts the panel by (30,10).
    ''' </summary>
    Private Sub ultragrpSearch_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultragrpSearch.MouseMove

        Try
            If e.Button = MouseButtons.Left Then
                With Me.ultragrpSearch
                    .Location = .Location + (e.Location - ll_mloc)
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Choosing "(none)" (ID 0) disables and empties the search text box, so wp_Search adds no text
    ''' condition; any other field enables it.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim localValue = Me.cboSearchText.SelectedValue
            If localValue = 0 Then
                Me.txtSearchValue.Enabled = False
                Me.txtSearchValue.BackColor = Color.WhiteSmoke
                Me.txtSearchValue.Text = ""
            Else
                Me.txtSearchValue.Enabled = True
                Me.txtSearchValue.BackColor = Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' ID 0 disables the value combo and clears its selection, so no combo condition applies. IDs 1
    ''' to 7 reload the value combo with the matching list.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try


            Dim localValue = Me.cboSearchCombo.SelectedValue

            If localValue = 0 Then
                Me.cboSearchValue.Enabled = False
                Me.cboSearchValue.SelectedIndex = -1
            Else
                Me.cboSearchValue.Enabled = True
            End If

            localValue = Me.cboSearchCombo.SelectedValue
            If localValue = 1 Then  'Customer
                wp_FillSearch_CustomerName()
            ElseIf localValue = 2 Then 'CustomerType
                wp_FillSearch_CustomerType()
            ElseIf localValue = 3 Then 'Region
                wp_FillSearch_Region()
            ElseIf localValue = 4 Then 'Source
                wp_FillSearch_Source()
            ElseIf localValue = 5 Then 'Priority
                wp_FillSearch_Priority()
            ElseIf localValue = 6 Then 'Stage
                wp_FillSearch_LeadStage()
            ElseIf localValue = 7 Then 'Lead Type
                wp_FillSearch_LeadType()
            End If



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Fills the value combo with active customers, keyed by cusID, the column that wp_Search
    ''' compares for the Customer category.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try

            ls_sql = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "cusID"
            Me.cboSearchValue.DisplayMember = "cusName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The usrChild fillers differ only in their usrpID. Each loads active child rows keyed by
    ''' usrcID, which wp_Search compares with the chosen Enquiry column, and leaves nothing
    ''' selected.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 2 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 11 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 12 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Colours the search panel's close button while the mouse is over it and restores black when
    ''' it leaves.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.ultragrpSearch.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the title context in edition 5 only. Team mode loads the user's first team, and
    ''' Organization mode sets -1, meaning no team filter. Other editions keep the ids at 0.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor

        Try
            If lg_Edition = 5 Then
                Select Case Me.CallingFrm
                    Case "Team"
                        wp_set_Team_FirstTeam()
                    Case "Organization"
                        Me.wl_Title_TeamID = -1

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Picks the user's alphabetically first active team that they lead (Team.empID equals the
    ''' logged-in employee). If none exists, Rows(0) throws, the error is shown and the team id
    ''' stays 0. The grid then filters on tID = 0 and the title shows no team.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim ls_sql As String
        Dim ldt_temp As DataTable = New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try

            ls_sql = "SELECT Top 1 tID,tName from Team WHERE empID=" & ObjectForm.gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " order by tName "

            ldt_temp = clsDataStore.Access.FillStatement(ls_sql)

            Me.wl_Title_TeamID = ldt_temp.Rows(0).Item("tID")
            Me.ws_Title_TeamName = ldt_temp.Rows(0).Item("tName")
            Me.wl_Title_empID = 0
            Me.ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' In edition 5, opens the team-picker dialog for the current mode. Only an OK result changes
    ''' the title team, the title and the grid. Each dialog is disposed after use. wp_Clear and
    ''' wp_DisableRefresh run after either result.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lo_ChangeTitle_Organization_Frm As frmSetTitleOrganization
        Dim lo_ChangeTitle_Team_Frm As frmSetTitleTeam

        Try
            If lg_Edition = 5 Then

                Select Case Me.CallingFrm
                    Case "Team"

                        lo_ChangeTitle_Team_Frm = New frmSetTitleTeam
                        lo_ChangeTitle_Team_Frm.pTeamID = wl_Title_TeamID
                        lo_ChangeTitle_Team_Frm.pEmpID = wl_Title_empID
                        lo_ChangeTitle_Team_Frm.pEmployee_IsVisible = False


                        lo_ChangeTitle_Team_Frm.ShowDialog()

                        If lo_ChangeTitle_Team_Frm.pIsOkAction = True Then
                            wl_Title_TeamID = lo_ChangeTitle_Team_Frm.pTeamID
                            Me.ws_Title_TeamName = lo_ChangeTitle_Team_Frm.pTeamName

                            wp_SetIcon()
                            wp_Fill_AssignGrid()
                        End If
                        lo_ChangeTitle_Team_Frm.Dispose()
                        lo_ChangeTitle_Team_Frm = Nothing

                    Case "Organization"
                        lo_ChangeTitle_Organization_Frm = New frmSetTitleOrganization
                        lo_ChangeTitle_Organization_Frm.pTeamID = wl_Title_TeamID
                        lo_ChangeTitle_Organization_Frm.pEmployee_IsVisible = False
                        lo_ChangeTitle_Organization_Frm.ShowDialog()

                        If lo_ChangeTitle_Organization_Frm.pIsOkAction = True Then
                            wl_Title_TeamID = lo_ChangeTitle_Organization_Frm.pTeamID
                            Me.ws_Title_TeamName = lo_ChangeTitle_Organization_Frm.pTeamName

                            wp_SetIcon()
                            wp_Fill_AssignGrid()
                        End If

                        lo_ChangeTitle_Organization_Frm.Dispose()
                        lo_ChangeTitle_Organization_Frm = Nothing


                End Select

                wp_Clear()
                wp_DisableRefresh()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Keeps the refresh button enabled exactly when the employee combo is enabled.
    ''' </summary>
    Private Sub wp_DisableRefresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnRefreshEmployee.Enabled = Me.cboEmployee.Enabled
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the employee mail and SMS signature texts from SystemSettingsChild rows 9 and 7,
    ''' turning DBNull into an empty string.
    ''' </summary>
    Private Sub wp_SetValues_CP()
        Dim lo_result As Object
        Dim ls_sql As String

        Try

            If lg_Edition = 5 Then
                ls_sql = "Select sscText5 FROM SystemSettingsChild WHERE sscID= " & 9
                lo_result = clsDataStore.Access.GetSingleValue(ls_sql)

                If IsDBNull(lo_result) Then
                    Me.ws_CP_MailSignature_Employee = ""
                Else
                    Me.ws_CP_MailSignature_Employee = CType(lo_result, String)
                End If
                lo_result = Nothing
                ls_sql = "Select sscText5 FROM SystemSettingsChild WHERE sscID= " & 7
                lo_result = clsDataStore.Access.GetSingleValue(ls_sql)

                If IsDBNull(lo_result) Then
                    Me.ws_CP_SMSSignature_Employee = ""
                Else
                    Me.ws_CP_SMSSignature_Employee = CType(lo_result, String)
                End If
                lo_result = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the value combo for the Lead Type category from usrChild, keyed by usrcID, with
    ''' nothing selected.
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try


            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 10 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
