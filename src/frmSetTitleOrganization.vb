' A team-and-employee picker dialog that hands the user's choice back through public properties.
' Before showing it, the caller sets pTeamID, pEmpID and pEmployee_IsVisible. Load fills the team
' list, selects the given team and fills that team's employee list, and picking a different team
' refills it. OK validates, copies the selections into the properties and sets pIsOkAction, which
' the caller reads after the form closes. Team ID -1 means all teams and 0 means no team; Show All
' returns -1 for both IDs without validating.
Imports System.Data.OleDb
Public Class frmSetTitleOrganization
    Private wl_TeamID As Long
    Private ws_TeamName As String
    Private wl_empID As Long
    Private ws_empName As String
    ''' <summary>
    ''' Set by wp_OK from Employee.empShowNoTeam only when the chosen employee ID is above 0;
    ''' otherwise it keeps whatever value it had before.
    ''' </summary>
    Private wb_empShowNoTeam As Boolean
    ''' <summary>
    ''' Stays False unless OK or Show All closes the form, so a caller can tell a confirmed choice
    ''' from a window closed any other way.
    ''' </summary>
    Private wb_IsOkAction As Boolean = False

    Public Property pEmployee_IsVisible() As Boolean
        Get
            Return wb_Employee_IsVisible
        End Get
        Set(ByVal Value As Boolean)
            wb_Employee_IsVisible = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True and must be set before Load: when False, wp_ShowEmployee hides the employee
    ''' row and wf_IsValid skips the employee check.
    ''' </summary>
    Private wb_Employee_IsVisible As Boolean = True
    Public Property pTeamID() As Long
        Get
            Return wl_TeamID
        End Get
        Set(ByVal Value As Long)
            wl_TeamID = Value
        End Set
    End Property
    Public Property pTeamName() As String
        Get
            Return ws_TeamName
        End Get
        Set(ByVal Value As String)
            ws_TeamName = Value
        End Set
    End Property

    Public Property pEmpID() As Long
        Get
            Return wl_empID
        End Get
        Set(ByVal Value As Long)
            wl_empID = Value
        End Set
    End Property
    Public Property pEmpName() As String
        Get
            Return ws_empName
        End Get
        Set(ByVal Value As String)
            ws_empName = Value
        End Set
    End Property
    Public Property pEmpShowNoTeam() As Boolean
        Get
            Return wb_empShowNoTeam
        End Get
        Set(ByVal Value As Boolean)
            wb_empShowNoTeam = Value
        End Set
    End Property
    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal Value As Boolean)
            wb_IsOkAction = Value
        End Set
    End Property
    ''' <summary>
    ''' Closing here leaves pIsOkAction False, so the caller treats the dialog as canceled.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Assigned after InitializeComponent because TlStrip is created there.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    Private Sub frmSetTitleOrganization_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Escape closes only after a Yes answer, and like the Close button it leaves
            ' pIsOkAction False.
            If e.KeyValue = Keys.Escape Then
                Dim vbAnswer As Long
                vbAnswer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If vbAnswer = vbYes Then wp_Close()
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData must equal Ctrl+O exactly, so Ctrl+Shift+O does not match; the
                    ' shortcut follows the same validate-then-OK path as the OK button, and only
                    ' while that button is enabled and visible.
                    Case Keys.O Or Keys.Control
                        If btnOk.Enabled And btnOk.Visible Then
                            If wf_IsValid() Then Call wp_OK()
                        End If
                End Select
                Select Case e.KeyData
                    ' Ctrl+S mirrors the Show All menu item and is honoured only while that item
                    ' is enabled and visible.
                    Case Keys.S Or Keys.Control
                        If Me.tsmiShowAll.Enabled And tsmiShowAll.Visible Then
                            Call wp_ShowAll()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmSetTitleOrganization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fillcbo_Team()
            ' if the pTeamID=-1 means ALL - SHOW ALL
            If pTeamID = -1 Then
                cboTeam.SelectedValue = -1
                cboOrganizationEmployee.Enabled = False
            ElseIf pTeamID >= 0 Then
                cboTeam.SelectedValue = pTeamID
                Call wp_Fill_TeamEmployee()
                cboOrganizationEmployee.SelectedValue = pEmpID
            End If
            ' Runs after the selections are made, so hiding the employee row does not change the
            ' values already loaded.
            Call wp_ShowEmployee()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_ShowEmployee()
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.pEmployee_IsVisible = False Then
                Me.lblOrganizationEmployee.Visible = False
                Me.cboOrganizationEmployee.Visible = False
                ' The fixed height of 190 shrinks the form once the employee row is hidden;
                ' nothing in this class enlarges it again.
                Me.Height = 190
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fillcbo_Team()
        Dim dta As New DataTable
        Dim ls_SQLstring As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The team list unions active teams with two extra rows, -1 for all teams and 0 for no
            ' team, sorted by name; these are the IDs the rest of the form tests for.
            ls_SQLstring = "SELECT tID,tName from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)
            ls_SQLstring &= " UNION  "
            ls_SQLstring &= " SELECT -1, ' - ALL - ' "
            ls_SQLstring &= " UNION  "
            ls_SQLstring &= " SELECT 0, ' - NO TEAM - ' "
            ls_SQLstring &= " Order by tName"
            dta = clsDataStore.Access.FillStatement(ls_SQLstring)
            cboTeam.DataSource = dta
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' Starts with no selection; wf_IsValid rejects index -1, so a team must be chosen by
            ' Load or by the user.
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_TeamEmployee()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Dim dta As DataTable
        Try
            dta = New DataTable
            ' For no team (0), the list holds active, lead-assignable employees flagged
            ' empShowNoTeam instead of members from TeamEmployee.
            If cboTeam.SelectedValue = 0 Then
                ls_sql = "SELECT emp.empid, emp.empName FROM Employee AS emp "
                ls_sql &= " WHERE emp.empShowNoTeam=" & ClsValueParser.BooleanValue(True)
                ls_sql &= " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True)
                ls_sql &= " AND emp.empAssignLeads=" & ClsValueParser.BooleanValue(True)
                ls_sql &= ""
            Else

                ' For a real team, the list holds the active, lead-assignable members from
                ' TeamEmployee plus the team's owner from Team.empID.
                ls_sql = "SELECT te.empID, emp.empName "
                ls_sql &= "FROM  (TeamEmployee AS te "
                ls_sql &= "LEFT JOIN Employee AS emp ON emp.empID = te.empID) "
                ls_sql &= "LEFT JOIN Team ON Team.tID= te.tID "
                ls_sql &= "WHERE te.tID = " & CLng(Me.cboTeam.SelectedValue)
                ls_sql &= " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True)
                ls_sql &= " AND empAssignLeads=" & ClsValueParser.BooleanValue(True)
                ls_sql &= ""

                'add the team owner
                ls_sql &= " UNION "
                ' The owner's name gets a leading space and a " (Owner)" suffix, so "Ann" shows as
                ' " Ann (Owner)"; since the text differs from the member row, UNION keeps both
                ' rows when the owner is also a member.
                ls_sql &= "select t.empID, " & "' ' + "
                ls_sql &= "emp.empName + " & "' (Owner)'"
                ls_sql &= " FROM Team as t "
                ls_sql &= "LEFT JOIN Employee AS emp ON emp.empID=t.empID "
                ls_sql &= "where t.tid= " & CLng(Me.cboTeam.SelectedValue)
                ls_sql &= " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True)
                ls_sql &= " AND empAssignLeads=" & ClsValueParser.BooleanValue(True)
                ls_sql &= ""
            End If
            ls_sql &= " UNION "
            ' Both branches gain an "- ALL -" row with ID 0; choosing it returns pEmpID 0, which
            ' wp_OK treats as no single employee and skips the empShowNoTeam lookup.
            ls_sql &= " SELECT 0 as empID, ' - ALL - ' AS empName "
            ls_sql &= " order by emp.empName "

            dta = clsDataStore.Access.FillStatement(ls_sql)

            cboOrganizationEmployee.DataSource = dta
            cboOrganizationEmployee.ValueMember = "empID"
            cboOrganizationEmployee.DisplayMember = "empName"
            cboOrganizationEmployee.SelectedIndex = -1
            ' The list is still filled for all teams, but disabling it makes wf_IsValid skip the
            ' employee check, since that check requires the combo to be enabled.
            If cboTeam.SelectedValue = -1 Then
                'the cboEmp set to disable since the "all team is selected"
                Me.cboOrganizationEmployee.Enabled = False
            Else
                Me.cboOrganizationEmployee.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The old selection is cleared first so no employee from the previous team stays
            ' selected while the list is rebuilt.
            cboOrganizationEmployee.SelectedIndex = -1
            Call wp_Fill_TeamEmployee()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() Then Call wp_OK()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' A team is always required; an employee is required only when the row is visible and the
    ''' combo enabled, so for all teams or a hidden row the team alone passes. Each failure shows an
    ''' error-provider message and moves focus to that combo, and each pass clears the message. If
    ''' an exception is caught, the function returns its default of False.
    ''' </summary>
    Private Function wf_IsValid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.cboTeam.SelectedIndex = -1 Then
                Me.errSetOrganization.SetError(Me.cboTeam, "Please select Team from the list")
                Me.cboTeam.Focus()
                Return False
            Else
                Me.errSetOrganization.SetError(Me.cboTeam, "")
            End If
            If pEmployee_IsVisible Then
                If Me.cboOrganizationEmployee.SelectedIndex = -1 And Me.cboOrganizationEmployee.Enabled Then
                    Me.errSetOrganization.SetError(Me.cboOrganizationEmployee, "Please select Employee from the list")
                    Me.cboOrganizationEmployee.Focus()
                    Return False
                Else
                    Me.errSetOrganization.SetError(Me.cboOrganizationEmployee, "")
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try
            ' The selections are copied into the properties before any sentinel handling, so the
            ' names keep the combo text even when the IDs are overwritten below.
            pTeamID = Me.cboTeam.SelectedValue
            pTeamName = Me.cboTeam.Text
            pEmpID = Me.cboOrganizationEmployee.SelectedValue
            pEmpName = Me.cboOrganizationEmployee.Text
            'get the numm values for employee
            If pEmpID > 0 Then
                ls_sql = ""
                ls_sql = "SELECT empShowNoTeam FROM Employee Where empID= " & pEmpID
                wb_empShowNoTeam = clsDataStore.Access.GetSingleValue(ls_sql)
            End If
            ' Choosing all teams forces both IDs to -1, whatever the disabled employee combo
            ' holds.
            If Me.cboTeam.SelectedValue = (-1) Then
                Me.pTeamID = -1
                Me.pEmpID = -1
            End If

            If (Me.pTeamID = -1 And Me.pEmpID > 0) Then
                MsgBox("Please select the Team and then Employee.", MsgBoxStyle.Critical, "QuotationTracker")
                Me.cboOrganizationEmployee.DataSource = Nothing
            Else
                ' pIsOkAction is set before Close so that a caller reading it right after the
                ' dialog returns sees True.
                Me.pIsOkAction = True
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the all-teams value -1 for both IDs with empty names and confirms at once, bypassing
    ''' wf_IsValid and whatever is selected in the combos.
    ''' </summary>
    Private Sub wp_ShowAll()
        Me.Cursor = Cursors.WaitCursor
        Try
            pTeamID = -1
            pTeamName = ""
            pEmpID = -1
            pEmpName = ""
            Me.pIsOkAction = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
