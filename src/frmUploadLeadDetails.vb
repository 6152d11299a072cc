' Lets the user choose a team and an employee for uploaded leads, then returns the choice through
' public properties. On load, the combo boxes are filled based on the global lg_Edition and, for
' edition 5, the caller string in pCallingFrm. After that, the team controls are hidden for
' editions 4 and 7. When the user commits a team choice, the employee list reloads for that team.
' Saving, by button or Ctrl+S, validates the choices, copies the selected IDs into pTeamID and
' pEmpID, sets pIsOkAction and closes the form, so the caller reads these properties after the
' form closes.
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Public Class frmUploadLeadDetails

    ''' <summary>
    ''' wl_empID and wl_teamID are written only by wp_Save, from the combo boxes' SelectedValue.
    ''' </summary>
    Private wl_empID As Long
    Private wl_teamID As Long
    Private ws_CallingFrm As String
    ''' <summary>
    ''' Starts False and is set True only in wp_Save, so closing through Escape or the Close button
    ''' leaves it False, which tells the caller nothing was chosen.
    ''' </summary>
    Private wb_IsOkAction As Boolean = False

    Property pEmpID() As Long
        Get
            pEmpID = wl_empID
        End Get
        Set(ByVal Value As Long)
            wl_empID = Value
        End Set
    End Property
    Property pTeamID() As Long
        Get
            pTeamID = wl_teamID
        End Get
        Set(ByVal Value As Long)
            wl_teamID = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before Load. wp_Fill_onLoad and the team handler compare it to the exact strings
    ''' "My", "Team" and "Organization", and with edition 5 any other value fills neither combo.
    ''' </summary>
    Property pCallingFrm() As String
        Get
            pCallingFrm = ws_CallingFrm
        End Get
        Set(ByVal Value As String)
            ws_CallingFrm = Value
        End Set
    End Property
    Property pIsOkAction() As Boolean
        Get
            pIsOkAction = wb_IsOkAction
        End Get
        Set(ByVal Value As Boolean)
            wb_IsOkAction = Value
        End Set
    End Property

    Private Sub frmUploadLeadDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Escape closes the form only after a Yes answer, and pIsOkAction stays False.
            If e.KeyValue = Keys.Escape Then
                Dim result As Long
                result = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "QuotationTracker")
                If result = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData

                    ' KeyData holds the key plus its modifiers, so this matches Ctrl+S alone and
                    ' not Ctrl+Shift+S.
                    Case Keys.S Or Keys.Control
                        ' Applies the same validate-then-save path as btnSave_Click, but only
                        ' while the Save button is enabled and visible.
                        If Me.btnSave.Enabled And btnSave.Visible Then
                            If wf_IsValid() = True Then
                                Call wp_Save()
                            End If
                        End If

                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmUploadLeadDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The combo boxes are filled first, then wp_SetEdition adjusts the layout; the layout
            ' step reads no data.
            wp_Fill_onLoad()
            wp_SetEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' For editions 4 and 7, hides the team label and combo, moves the employee label and combo up
    ''' into their place and shrinks the form. Every other edition keeps the designer layout.
    ''' </summary>
    Private Sub wp_SetEdition()
        Dim edition As Long
        Try

            edition = lg_Edition

            Select Case edition
                Case 4, 7
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    lblAssignTo.Location = New Point(40, 88)
                    cboEmployee.Location = New Point(153, 84)
                    Me.Size = New Size(560, 200)
                Case Else
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fillcbo_Team()

        Dim tTable As New DataTable
        Dim ssql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Lists only the active teams whose Team.empID is the current user, sorted by name,
            ' with no "no team" row.
            ssql = "SELECT tID,tName" & _
                        " from Team WHERE empID=" & ObjectForm.gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                        " Order by tName "

            tTable = clsDataStore.Access.FillStatement(ssql)
            cboTeam.DataSource = tTable
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_onLoad()
        Try

            ' Only edition 5 fills the team combo. Other editions load the general employee list
            ' and leave cboTeam without a data source.
            If lg_Edition = 5 Then
                Select Case pCallingFrm
                    Case "My"
                        wp_Fill_My_team()
                        Call wp_Fill_Combo_My_Employee()
                        ' Fixes the employee to the current user and locks the combo. If the
                        ' current user is not an active, lead-assignable employee, no row matches,
                        ' nothing is selected and wf_IsValid rejects the save.
                        cboEmployee.SelectedValue = ObjectForm.gl_EmpID
                        cboEmployee.Enabled = False
                    Case "Team"
                        wp_Fillcbo_Team()
                    Case "Organization"
                        wp_Fill_Combo_Team()
                End Select
            Else
                wp_Fill_Combo_Employee()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill_Combo_My_Employee()

        Dim tstring As String
        Dim tTable As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Lists active employees with empAssignLeads set, unsorted and without an "unassigned"
            ' row.
            tstring = "SELECT empID,empName" & _
                " from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & _
                " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                ""
            tTable = clsDataStore.Access.FillStatement(tstring)
            cboEmployee.DataSource = tTable
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_My_team()
        Try
            Dim tTable As New DataTable
            Dim ssql As String = ""
            Dim sSql1 As String
            Dim bShowNoTeam As Boolean

            tTable = New DataTable

            ' The current user's empShowNoTeam flag decides whether a "- NO TEAM -" row with tID 0
            ' is appended below.
            sSql1 = "Select empShowNoTeam FROM Employee WHERE empID=" & ObjectForm.gl_EmpID
            bShowNoTeam = CBool(clsDataStore.Access.GetSingleValue(sSql1))

            'get teams of my self 
            ssql = "SELECT t.tID,t.tName" & _
                   " from Team t" & _
                   " LEFT JOIN TeamEmployee temp ON temp.tID=t.tID" & _
                   " WHERE temp.empID=" & ObjectForm.gl_EmpID & _
                   " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            'get teams owned by me
            ssql = ssql & " UNION "
            ' Adds the teams the user owns, with " (Owner)" on the name. UNION drops only
            ' identical rows, so a team the user both belongs to and owns appears twice, once with
            ' the suffix.
            ssql = ssql & _
                  " select t.tID, t.tName + " & "' (Owner)'" & _
                  " FROM Team as t" & _
                  " LEFT JOIN Employee " & _
                  " AS emp ON emp.empID=t.empID" & _
                  " where t.empID=" & ObjectForm.gl_EmpID & _
                  " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            If bShowNoTeam Then
                ssql = ssql & " UNION "
                ssql = ssql & "SELECT 0 AS tID, '- NO TEAM -' AS tName "
            End If

            ' The ORDER BY sorts the whole combined result, not just the last SELECT.
            ssql = ssql & " ORDER BY t.tName "
            tTable = clsDataStore.Access.FillStatement(ssql)
            cboTeam.DataSource = tTable
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill_Combo_Team()
        Dim tstring As String
        Dim tTable As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            tstring = "SELECT tID,tName" & _
                " from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)

            ' A " - NO TEAM - " row with tID '0' is always appended, so the table has at least one
            ' row.
            tstring = tstring & " UNION SELECT '0',' - NO TEAM - '"

            tTable = clsDataStore.Access.FillStatement(tstring)
            cboTeam.DataSource = tTable
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1
            ' More than one row means at least one real active team exists. Otherwise the NO TEAM
            ' row is preselected and locked. The general employee list is loaded here because a
            ' change made in code does not raise SelectionChangeCommitted.
            If tTable.Rows.Count > 1 Then
                cboTeam.Enabled = True
            Else
                cboTeam.SelectedValue = 0
                cboTeam.Enabled = False
                wp_Fill_Combo_My_Employee()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Rebuilds cboEmployee for one team. Every branch ends with an " - UNASSIGNED - " row whose
    ''' empID is 0.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee_ByTeamID(ByVal teamID As Long)

        Dim tstring As String
        Dim tTable As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            ' For the Organization caller, team 0 (the NO TEAM row) lists the active,
            ' lead-assignable employees flagged empShowNoTeam, not the members of any team.
            If pCallingFrm = "Organization" And teamID = 0 Then
                tstring = "SELECT emp.empid, emp.empName" &
                       " FROM Employee AS emp " &
                       " WHERE emp.empShowNoTeam=" & ClsValueParser.BooleanValue(True) &
                       " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) &
                       " AND emp.empAssignLeads=" & ClsValueParser.BooleanValue(True) &
                       ""
            Else
                ' Team members come from TeamEmployee and are filtered to active employees who may
                ' be assigned leads.
                tstring = "SELECT te.empID, emp.empName" &
                       " FROM  (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID)" &
                       " LEFT JOIN Team ON Team.tID= te.tID" &
                       " WHERE te.tID = " & teamID &
                       " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) &
                       " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) &
                       ""

                ' Appends the team's owner with " (Owner)" on the name. If the owner is also a
                ' member, both rows remain because their names differ.
                tstring = tstring & " UNION " &
                    "select t.empID, " & "' ' + " & "emp.empName + " & "' (Owner)'" &
                    " FROM Team as t" &
                    " LEFT JOIN Employee AS emp ON emp.empID=t.empID" &
                    " where t.tid= " & teamID &
                    " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) &
                    " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) &
                    ""
            End If

            ' Because of this row, the caller can receive pEmpID = 0 when the user picks
            ' "unassigned".
            tstring = tstring & " UNION SELECT '0',' - UNASSIGNED - '"
            tstring = tstring & " order by emp.empName "

            tTable = clsDataStore.Access.FillStatement(tstring)

            cboEmployee.DataSource = tTable
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user changes, so SelectedIndex = -1 set during the
    ''' fills does not trigger a reload.
    ''' </summary>
    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted

        Try
            ' For the "My" caller, the employee is fixed to the current user, so a team change
            ' does not refill the list.
            If pCallingFrm <> "My" Then
                Call wp_Fill_Combo_Employee_ByTeamID(cboTeam.SelectedValue)
            End If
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
    ''' Closes without touching the result properties, so pIsOkAction keeps its current value.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() = True Then
                Call wp_Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' In editions other than 5, cboTeam has no data source, so its SelectedValue is Nothing and
    ''' pTeamID converts to 0.
    ''' </summary>
    Private Sub wp_Save()
        Try
            Me.pTeamID = cboTeam.SelectedValue
            Me.pEmpID = cboEmployee.SelectedValue
            ' The flag is set before Close so it is already True when the caller reads it after
            ' the form closes.
            Me.pIsOkAction = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the team (edition 5 only), then the employee. It stops at the first failure, which
    ''' shows a message, sets an error icon and focuses the control. If an exception is caught, the
    ''' function returns its default value, False.
    ''' </summary>
    Private Function wf_IsValid() As Boolean
        Try
            If lg_Edition = 5 Then
                ' Checking the text as well as the index also rejects a combo whose index is set
                ' but whose displayed text is empty.
                If cboTeam.SelectedIndex = -1 Or cboTeam.Text = "" Then
                    MsgBox("Select a Team", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Me.errSetUploadDetails.SetError(cboTeam, "Select a Team.")
                    cboTeam.Focus()
                    wf_IsValid = False
                    Exit Function
                Else
                    ' Clears any earlier error icon once the team is valid, so a stale marker does
                    ' not stay after a retry.
                    Me.errSetUploadDetails.SetError(cboTeam, "")
                End If
            End If

            If cboEmployee.SelectedIndex = -1 Or cboEmployee.Text = "" Then
                MsgBox("Select a Employee", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.errSetUploadDetails.SetError(cboEmployee, "Select a Employee.")
                cboEmployee.Focus()
                wf_IsValid = False
            Else
                Me.errSetUploadDetails.SetError(cboEmployee, "")
                wf_IsValid = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    ''' <summary>
    ''' Used for every edition except 5, where the employee list does not depend on a team.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee()

        Dim tstring As String
        Dim tTable As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            tstring = "SELECT empID,empName" & _
                " from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & _
                " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                ""
            ' Edition 1 gets no " - UNASSIGNED - " row, so a real employee must be chosen, and its
            ' list stays unsorted because the ORDER BY is added only here. Other editions can
            ' return empID 0.
            If lg_Edition <> 1 Then
                tstring = tstring & " UNION " & _
                    " SELECT '0',' - UNASSIGNED - ' " & _
                    " from Employee " & _
                    " ORDER BY Employee.empName "
            End If

            tTable = clsDataStore.Access.FillStatement(tstring)

            cboEmployee.DataSource = tTable
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
