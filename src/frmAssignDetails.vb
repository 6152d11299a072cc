''' <summary>
''' A dialog for choosing who to assign to: an employee and, in edition 5, a team first, with an
''' optional reason and, in edition 5, mail/SMS notification choices. The choices are handed back to
''' the opener through public properties. On load it copies the add-button rights from the main
''' menu, lays out controls by lg_Edition, resets state and fills the combos. In edition 5 the
''' employee list is filled only after a team is committed; otherwise all eligible employees load at
''' once. Save, by button or Ctrl+S, validates, copies the selections into the properties and
''' closes, so the opener reads the properties after the form closes. pCallingFrm and
''' pIsReasonEnable are read during Load, so they must be set before the form is shown.
''' </summary>
Public Class frmAssignDetails

    'Assign Employee ID
    Private wl_empID As Long
    ''' <summary>
    ''' Reset to 0 by wp_Clear on load and filled from cboEmployee.SelectedValue by wp_Save, so it
    ''' stays 0 unless the user saves.
    ''' </summary>
    Public Property pEmpID() As Long
        Get
            Return wl_empID
        End Get
        Set(ByVal value As Long)
            wl_empID = value
        End Set
    End Property

    'Assign Team ID
    Private wl_teamID As Long
    ''' <summary>
    ''' Set both when a team is committed in cboTeam and again at save. When the team combo is
    ''' hidden and unbound, SelectedValue is Nothing and the saved value becomes 0.
    ''' </summary>
    Public Property pTeamID() As Long
        Get
            Return wl_teamID
        End Get
        Set(ByVal value As Long)
            wl_teamID = value
        End Set
    End Property

    'Calling Form
    Private ws_CallingFrm As String
    ''' <summary>
    ''' Expected values are "Organization", "My" or "Team". The first two add a "no team" row to the
    ''' team list and pick the employee query for that row.
    ''' </summary>
    Public Property pCallingFrm() As String
        Get
            Return ws_CallingFrm
        End Get
        Set(ByVal value As String)
            ws_CallingFrm = value
        End Set
    End Property

    'Check global permission of Employee SMS is enable or not
    Private wb_cp_Employee_SMS As Boolean
    ''' <summary>
    ''' Assigned only by wp_Get_CP_EmployeeSMS, which runs only in edition 5; in other editions it
    ''' keeps whatever the opener set, or False.
    ''' </summary>
    Public Property pIsEmployeeSMS() As Boolean
        Get
            Return wb_cp_Employee_SMS
        End Get
        Set(ByVal value As Boolean)
            wb_cp_Employee_SMS = value
        End Set
    End Property

    'Check global permission  of Employee Mail is enable or not
    Private wb_cp_Employee_Mail As Boolean
    ''' <summary>
    ''' Assigned only by wp_Get_CP_EmployeeMail in edition 5; otherwise it keeps the opener's value
    ''' or False.
    ''' </summary>
    Public Property pIsEmployeeMail() As Boolean
        Get
            Return wb_cp_Employee_Mail
        End Get
        Set(ByVal value As Boolean)
            wb_cp_Employee_Mail = value
        End Set
    End Property

    'Check Reason textbox is enable or not
    Private wb_IsReasonEnable As Boolean = False
    ''' <summary>
    ''' Read by wp_SetEdition and wf_IsValid. It only affects editions 4, 5 and 7, where it shows
    ''' the reason box and makes it mandatory.
    ''' </summary>
    Public Property pIsReasonEnable() As Boolean
        Get
            Return wb_IsReasonEnable
        End Get
        Set(ByVal value As Boolean)
            wb_IsReasonEnable = value
        End Set
    End Property

    'Reason
    Private ws_Reason As String
    ''' <summary>
    ''' Written by wp_Save only when pIsReasonEnable is True; otherwise it keeps whatever value it
    ''' had before the dialog opened.
    ''' </summary>
    Public Property pReason() As String
        Get
            Return ws_Reason
        End Get
        Set(ByVal value As String)
            ws_Reason = value
        End Set
    End Property

    'Assign Employee Name
    Private ws_EmployeeName As String
    ''' <summary>
    ''' Taken from the combo's display text, so a team owner comes back decorated, e.g. " Smith
    ''' (Owner)" with the leading space.
    ''' </summary>
    Public Property pEmployeeName() As String
        Get
            Return ws_EmployeeName
        End Get
        Set(ByVal value As String)
            ws_EmployeeName = value
        End Set
    End Property
    
    'Check Employee SMS is enable or disable
    Private wb_Employee_SMS As Boolean
    ''' <summary>
    ''' Copied from chkEmployeeSMS at save in every edition, including editions where the Notify tab
    ''' is hidden.
    ''' </summary>
    Public Property pEmployeeSMS() As Boolean
        Get
            Return wb_Employee_SMS
        End Get
        Set(ByVal value As Boolean)
            wb_Employee_SMS = value
        End Set
    End Property

    'Check Employee Mail is enable or disable
    Private wb_Employee_Mail As Boolean
    ''' <summary>
    ''' Copied from chkEmployeeMail at save in every edition, so a hidden checkbox returns its
    ''' designer state.
    ''' </summary>
    Public Property pEmployeeMail() As Boolean
        Get
            Return wb_Employee_Mail
        End Get
        Set(ByVal value As Boolean)
            wb_Employee_Mail = value
        End Set
    End Property

    Private Sub frmAssignDetails_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
    End Sub

    'Handles shortcut keys
    Private Sub frmAssignDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Every path resets the cursor at the end, because exceptions are caught and shown rather
        ' than rethrown.
        Me.Cursor = Cursors.WaitCursor
        Dim ll_result As Long
        Try
            ' Escape asks for confirmation here; wp_Close itself closes without asking.
            If e.KeyValue = Keys.Escape Then
                ll_result = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_result = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData must be exactly Control+S, so extra modifiers such as Shift do not
                    ' match.
                    Case CType(Keys.Control Or Keys.S, Keys)
                        ' Mirrors btnSave_Click, so the shortcut cannot save when the button is
                        ' hidden or disabled.
                        If btnSave.Enabled And btnSave.Visible Then
                            If wf_IsValid() Then
                                wp_Save()
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Handle the form load event
    Private Sub frmAssignDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Order matters: rights and layout come first, then wp_Clear resets IDs and selections
            ' before the combos are bound.
            wp_CheckViewRights_OnLoad()
            ''Setting edition according feature
            wp_SetEdition()

            ''Clearing controls.
            wp_Clear()

            ''Filling controls
            If lg_Edition = 5 Then 'Team Leader
                ' For a team leader the employee combo stays empty until a team is committed,
                ' which fills it through cboTeam_SelectionChangeCommitted.
                wp_Fill_Combo_Team()
                ' The company-level checks may disable and untick the notify checkboxes before the
                ' user can touch them.
                wp_Get_CP_EmployeeSMS()
                wp_Get_CP_EmployeeMail()
            Else
                wp_Fill_Combo_Employee()
            End If
            ' Runs after the layout so that the reason box limit applies in the editions that can
            ' show it.
            wp_SetMaxLength_Reason()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    'Fill Employee into Combo 
    Private Sub wp_Fill_Combo_Employee()
        Dim ls_sql As String
        Dim ldt_employee As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Lists only active employees flagged to receive assignments; the text
            ' ClsValueParser.BooleanValue gives for True is spliced into both conditions.
            ls_sql = "SELECT empID,empName from Employee" & " WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            ldt_employee = clsDataStore.Access.FillStatement(ls_sql)
            ' DataSource is bound before ValueMember and DisplayMember are named, and the
            ' selection is then cleared. As a result nothing is preselected and wf_IsValid can
            ' detect an empty choice.
            cboEmployee.DataSource = ldt_employee
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    
    'SetMaxLength_Reason
    Private Sub wp_SetMaxLength_Reason()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Editions 4, 5 and 7 cap the reason at 250 characters; any other edition keeps the
            ' designer's limit.
            Select Case lg_Edition
                Case 4
                    txtReason.MaxLength = 250
                Case 5
                    txtReason.MaxLength = 250
                Case 7
                    txtReason.MaxLength = 250
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Setting Edition Condition 
    Private Sub wp_SetEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Editions 2 and 3 hide the team row and the reason and move the employee row up to
            ' the team row's position at height 300. Editions 4 and 7 do the same but show the
            ' reason at height 400 when pIsReasonEnable is True. Edition 5 keeps the team row and
            ' shows the Notify tab. Edition 1 only hides Notify, and other editions keep the
            ' designer layout.
            Select Case lg_Edition
                Case 1
                    utcAssignDetails.Tabs("Notify").Visible = False

                Case 2
                    utcAssignDetails.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False

                    ' These coordinates put the employee row where the hidden team row sits, so no
                    ' gap is left.
                    lblAssignTo.Location = New Point(33, 61)
                    cboEmployee.Location = New Point(157, 58)
                    btnAddEmployee.Location = New Point(488, 60)
                    btnRefreshEmployee.Location = New Point(520, 60)

                    lblReason.Visible = False
                    txtReason.Visible = False
                    Me.Height = 300
                    utcAssignDetails.Size = New Point(705, 150)
                Case 3
                    utcAssignDetails.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False

                    lblAssignTo.Location = New Point(33, 61)
                    cboEmployee.Location = New Point(157, 58)
                    btnAddEmployee.Location = New Point(488, 60)
                    btnRefreshEmployee.Location = New Point(520, 60)

                    lblReason.Visible = False
                    txtReason.Visible = False
                    Me.Height = 300
                    utcAssignDetails.Size = New Point(705, 150)

                Case 4
                    utcAssignDetails.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False

                    lblAssignTo.Location = New Point(33, 61)
                    cboEmployee.Location = New Point(157, 58)
                    btnAddEmployee.Location = New Point(488, 60)
                    btnRefreshEmployee.Location = New Point(520, 60)

                    If pIsReasonEnable = False Then
                        lblReason.Visible = False
                        txtReason.Visible = False
                        Me.Height = 300
                        utcAssignDetails.Size = New Point(705, 150)
                    Else
                        lblReason.Visible = True
                        txtReason.Visible = True
                        ' The reason row is moved just below the relocated employee row, and the
                        ' form grows to 400 to fit it.
                        lblReason.Location = New Point(33, 98)
                        txtReason.Location = New Point(157, 92)
                        Me.Height = 400
                        utcAssignDetails.Size = New Point(705, 250)
                    End If

                 Case 7
                    utcAssignDetails.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False

                    lblAssignTo.Location = New Point(33, 61)
                    cboEmployee.Location = New Point(157, 58)
                    btnAddEmployee.Location = New Point(488, 60)
                    btnRefreshEmployee.Location = New Point(520, 60)

                    If pIsReasonEnable = False Then
                        lblReason.Visible = False
                        txtReason.Visible = False
                        Me.Height = 300
                        utcAssignDetails.Size = New Point(705, 150)
                    Else
                        lblReason.Visible = True
                        txtReason.Visible = True
                        lblReason.Location = New Point(33, 98)
                        txtReason.Location = New Point(157, 92)
                        Me.Height = 400
                        utcAssignDetails.Size = New Point(705, 250)
                    End If
                Case 5

                    ' Edition 5 is the only case that shows the Notify tab, which is what the
                    ' checkboxes read at save live on.
                    utcAssignDetails.Tabs("Notify").Visible = True

                    ' With no reason in edition 5, only the tab control shrinks; the form height
                    ' is left as designed.
                    If pIsReasonEnable = False Then
                        utcAssignDetails.Size = New Point(705, 319)
                        lblReason.Visible = False
                        txtReason.Visible = False
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Check View rights on permanent basis
    Private Sub wp_CheckViewRights_OnLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Each add button is enabled only when the matching main-menu item is enabled. A
            ' missing tool key raises an error, which is shown in a message box.
            btnAddTeam.Enabled = ow_Main.utmMenu.Tools("mnuTeam").SharedProps.Enabled 'Team
            btnAddEmployee.Enabled = ow_Main.utmMenu.Tools("mnuEmployee").SharedProps.Enabled 'Employee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Clearing Controls
    Private Sub wp_Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Focus goes to the team combo even in editions where it is hidden.
            cboTeam.Focus()

            ' Zeroing the IDs stops values from an earlier use of the dialog from reaching the
            ' opener.
            wl_teamID = 0
            wl_empID = 0
            cboTeam.SelectedIndex = -1
            cboEmployee.SelectedIndex = -1
            ' Clears any error icons left from a previous failed validation.
            errAssignDetails.SetError(cboTeam, "")
            errAssignDetails.SetError(cboEmployee, "")
            txtReason.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Fill Team into Combo 
    Private Sub wp_Fill_Combo_Team()
        Dim ls_sql As String
        Dim ldt_Team As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Lists active teams. For Organization or My callers a synthetic row with tID 0 is
            ' added by UNION; picking it leads to the query for staff flagged to show with no
            ' team.
            ls_sql = "SELECT tID,tName from Team" & " WHERE tIsActive =" & ClsValueParser.BooleanValue(True)
            If pCallingFrm = "Organization" Or pCallingFrm = "My" Then
                ls_sql = ls_sql & " UNION SELECT 0 AS tID,' - NO TEAM - ' AS tName "
            End If
            ldt_Team = clsDataStore.Access.FillStatement(ls_sql)
            cboTeam.DataSource = ldt_Team
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' The cleared selection means wf_IsValid fails until a team is chosen.
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    'Fill Employee into Combo according to TeamID 
    Private Sub wp_Fill_Combo_Employee_By_TeamID(ByVal TeamId As Long)
        Dim ls_sql As String
        Dim ldt_employee As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Organization and My build identical queries. Team has no branch for TeamId 0, so 0
            ' simply matches no team rows.
            Select Case pCallingFrm
                Case "Organization"
                    ' TeamId 0 comes from the "- NO TEAM -" row and lists employees flagged
                    ' empShowNoTeam instead of team members.
                    If TeamId = 0 Then
                        ls_sql = "SELECT emp.empid, emp.empName FROM Employee AS emp " & _
                                 " WHERE emp.empShowNoTeam=" & ClsValueParser.BooleanValue(True) & " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND emp.empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                    Else
                        ' Team members come from TeamEmployee, and the UNION adds the team's owner
                        ' from Team.empID. The owner's name gets a leading space and an " (Owner)"
                        ' suffix, so owner 7 "Smith" shows as " Smith (Owner)".
                        ls_sql = "SELECT te.empID, emp.empName FROM " & _
                        " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & _
                        " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                        ls_sql = ls_sql & "UNION select t.empID, " & _
                        "' ' + " & _
                        "emp.empName + " & _
                        "' (Owner)'" & _
                        " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & _
                        " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                    End If
                Case "My"
                    If TeamId = 0 Then
                        ls_sql = "SELECT emp.empid, emp.empName FROM Employee AS emp " & _
                                 " WHERE emp.empShowNoTeam=" & ClsValueParser.BooleanValue(True) & " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND emp.empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                    Else
                        ls_sql = "SELECT te.empID, emp.empName FROM " & _
                        " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & _
                        " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                        ls_sql = ls_sql & "UNION select t.empID, " & _
                        "' ' + " & _
                        "emp.empName + " & _
                        "' (Owner)'" & _
                        " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & _
                        " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                    End If
                Case "Team"
                    ls_sql = "SELECT te.empID, emp.empName FROM " & _
                         " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & _
                         " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
                    ls_sql = ls_sql & "UNION select t.empID, " & _
                        "' ' + " & _
                        "emp.empName + " & _
                        "' (Owner)'" & _
                        " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & _
                        " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            End Select
           
            ' The ORDER BY is appended after the UNION, so it sorts the combined rows; the owner's
            ' leading space typically places it ahead of names starting with letters.
            ls_sql = ls_sql & " order by emp.empName "
            ldt_employee = clsDataStore.Access.FillStatement(ls_sql)
            ' Rebinding replaces the previous team's list and clears the selection, so a committed
            ' team change forces a new employee choice.
            cboEmployee.DataSource = ldt_employee
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    'Enable Event on combobox item change to fill employee 
    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectionChangeCommitted fires only on a user choice, not when code sets
            ' SelectedIndex to -1, so refilling the combos does not trigger this handler again.
            ' The Object value is converted to Long here.
            wl_teamID = cboTeam.SelectedValue
            wp_Fill_Combo_Employee_By_TeamID(wl_teamID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Validating Controls
    Private Function wf_IsValid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            'If company edition is team leader then validate team
            If lg_Edition = 5 Then
                ' Fails only when nothing is selected and the text is also blank.
                If cboTeam.SelectedIndex = -1 And cboTeam.Text = "" Then
                    MsgBox("Select a Team", MsgBoxStyle.Exclamation, "QuotationTracker")
                    errAssignDetails.SetError(cboTeam, "Select a Team.")
                    cboTeam.Focus()
                    Return (False)
                Else
                    errAssignDetails.SetError(cboTeam, "")
                End If
            End If

            If cboEmployee.SelectedIndex = -1 And cboEmployee.Text = "" Then
                MsgBox("Select a Employee", MsgBoxStyle.Exclamation, "QuotationTracker")
                errAssignDetails.SetError(cboEmployee, "Select a Employee.")
                cboEmployee.Focus()
                Return (False)
            Else
                errAssignDetails.SetError(cboEmployee, "")
            End If

            ' The reason is mandatory only in editions 4, 5 and 7 with pIsReasonEnable set,
            ' matching where wp_SetEdition can show the box.
            If (lg_Edition = 5) Or (lg_Edition = 7) Or (lg_Edition = 4) Then
                If pIsReasonEnable = True Then
                    If txtReason.Text = "" Then
                        MsgBox("Please enter Reason", MsgBoxStyle.Exclamation, "QuotationTracker")
                        errAssignDetails.SetError(txtReason, "Please enter Reason")
                        txtReason.Focus()
                        Return (False)
                    Else
                        errAssignDetails.SetError(txtReason, "")
                    End If
                End If
            End If
            ' Returning here skips the cursor reset below; both callers restore the cursor
            ' themselves. If an exception is caught, the function falls through and returns False,
            ' so nothing is saved.
            Return (True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    'Handles save event
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() Then
                wp_Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Save Controls
    Private Sub wp_Save()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_LocMessageTitle As String
        Try
            ' Both SelectedValue reads go through late conversion to Long; an unbound or empty
            ' combo gives Nothing, which becomes 0.
            pTeamID = cboTeam.SelectedValue
            pEmpID = cboEmployee.SelectedValue
            ' The display text is taken as-is, so owner rows keep their " (Owner)" decoration in
            ' pEmployeeName.
            pEmployeeName = cboEmployee.Text
            If pIsReasonEnable = True Then
                If txtReason.Text = "" Then
                    pReason = ""
                Else
                    pReason = txtReason.Text
                End If
            End If
            
            ' The fields are written directly, which is the same as going through pEmployeeMail
            ' and pEmployeeSMS.
            wb_Employee_Mail = chkEmployeeMail.Checked
            wb_Employee_SMS = chkEmployeeSMS.Checked
            ' Closing is the signal to the opener that a choice was made; the properties stay
            ' readable on the form object afterwards.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Click to Add New Team
    Private Sub btnAddTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                ' The dialog closes before the team form opens, so the assignment is abandoned and
                ' the properties keep the zeros set by wp_Clear. An existing ObjFrmTeam is focused
                ' instead of being created twice.
                Me.Close()
                If IsNothing(ObjFrmTeam) Then
                    ObjFrmTeam = New frmTeam()
                    ObjFrmTeam.MdiParent = ow_Main
                    ObjFrmTeam.Show()
                Else
                    ObjFrmTeam.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Click to Refresh Team 
    Private Sub btnRefreshTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshTeam.Click
        Me.Cursor = Cursors.Arrow
        Try
            cboTeam.Focus()
            ' Reloads the team list, for example after a team was added elsewhere, and clears the
            ' selection.
            wp_Fill_Combo_Team()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Click to Add New Employee 
    Private Sub btnAddEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                ' As with the team button, the dialog closes first and the employee form is reused
                ' if ObjFrmEmployee already exists.
                Me.Close()
                If IsNothing(ObjFrmEmployee) Then
                    ObjFrmEmployee = New frmEmployee()
                    ObjFrmEmployee.MdiParent = ow_Main
                    ObjFrmEmployee.Show()
                Else
                    ObjFrmEmployee.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Click to Refresh Employee 
    Private Sub btnRefreshEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Me.Cursor = Cursors.Arrow
        Try
            cboEmployee.Focus()
            ' Edition 5 reloads using the last committed team. Before any team is chosen that is
            ' 0, which for Organization or My lists the no-team employees.
            If lg_Edition = 5 Then
                wp_Fill_Combo_Employee_By_TeamID(wl_teamID)
            Else
                wp_Fill_Combo_Employee()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    'Click to Close Form
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closes without a prompt; only the Escape key asks for confirmation.
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Close Controls
    Private Sub wp_Close()
        Dim ll_result As Integer
        Try
            ' Closing without saving leaves pEmpID and pTeamID at 0 from wp_Clear.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The renderer is assigned after InitializeComponent because TlStrip is created there.
        TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub

    'Check Employee SMS is Enable or disable at Company basis (check point current)
    Private Sub wp_Get_CP_EmployeeSMS()
        Dim l_obj_employee As clsApp.Utility.SMS.Employee
        Dim ls_msg As String
        Me.Cursor = Cursors.WaitCursor
        Try
            l_obj_employee = New clsApp.Utility.SMS.Employee
            ' Reads the company-wide SMS switch. When it is off, the checkbox is disabled and
            ' unticked so that pEmployeeSMS saves False; when it is on, the designer state is
            ' kept.
            wb_cp_Employee_SMS = l_obj_employee.IsEnable
            l_obj_employee = Nothing
            If wb_cp_Employee_SMS = False Then
                chkEmployeeSMS.Enabled = False
                chkEmployeeSMS.Checked = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    'Check Employee Mail is Enable or disable at Company basis (check point current)
    Private Sub wp_Get_CP_EmployeeMail()
        Dim l_obj_employee As clsApp.Utility.Mail.Employee
        Dim ls_msg As String
        Me.Cursor = Cursors.WaitCursor
        Try
            l_obj_employee = New clsApp.Utility.Mail.Employee
            ' Same pattern for mail: a disabled company switch forces chkEmployeeMail off, so
            ' pEmployeeMail comes back False.
            wb_cp_Employee_Mail = l_obj_employee.IsEnable
            l_obj_employee = Nothing
            If wb_cp_Employee_Mail = False Then
                chkEmployeeMail.Enabled = False
                chkEmployeeMail.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
