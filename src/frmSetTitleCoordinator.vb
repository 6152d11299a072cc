' Dialog that picks a coordinator employee and one of that employee's teams, then hands the choice
' back through its public properties. The caller sets pEmpID, pTeamID and pEmpShowNoTeam before
' showing it. Load fills the employee list and, if an employee was given, also fills and
' preselects that employee's teams. Picking another employee reloads the team list. OK or Ctrl+O
' validates, copies both selections into the properties, sets pIsOkAction and closes, so the
' caller should read the properties only when pIsOkAction is True.
Imports System.Data.SqlClient
Public Class frmSetTitleCoordinator

    Private wl_empID As Int64
    Public Property pEmpID() As Int64
        Get
            Return wl_empID
        End Get
        Set(ByVal value As Int64)
            wl_empID = value
        End Set
    End Property
    Private ws_empName As String
    Public Property pEmpName() As String
        Get
            Return ws_empName
        End Get
        Set(ByVal value As String)
            ws_empName = value
        End Set
    End Property
    ''' <summary>
    ''' Seeds the working flag on Load; it is overwritten only by wp_OK, so closing without OK
    ''' leaves the caller's value unchanged.
    ''' </summary>
    Private wb_empShowNoTeam As Boolean
    Public Property pEmpShowNoTeam() As Boolean
        Get
            Return wb_empShowNoTeam
        End Get
        Set(ByVal value As Boolean)
            wb_empShowNoTeam = value
        End Set
    End Property

    Private wl_TeamID As Int64
    Public Property pTeamID() As Int64
        Get
            Return wl_TeamID
        End Get
        Set(ByVal value As Int64)
            wl_TeamID = value
        End Set
    End Property
    Private ws_TeamName As String
    Public Property pTeamName() As String
        Get
            Return ws_TeamName
        End Get
        Set(ByVal value As String)
            ws_TeamName = value
        End Set
    End Property
    ''' <summary>
    ''' Stays False, as set in the constructor, unless wp_OK succeeds, which lets the caller tell OK
    ''' apart from Escape or Close.
    ''' </summary>
    Private wb_IsOkAction As Boolean
    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal value As Boolean)
            wb_IsOkAction = value
        End Set
    End Property

    Private Sub frmSetTitleCoordinator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim intResult As Long

            ' Escape asks for confirmation before closing; answering No keeps the dialog open with
            ' its selections intact.
            If e.KeyValue = Keys.Escape Then
                intResult = MsgBox("Do you wish to close the window ?", vbYesNo + vbQuestion, "QuotationTracker")
                If intResult = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control + Keys.O
                        ' Ctrl+O follows the same path as clicking OK, but only while the OK
                        ' button is enabled and visible.
                        If btnOk.Enabled = True And btnOk.Visible = True Then
                            If wf_IsValid() = True Then
                                wp_OK()
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Function wf_IsValid() As Boolean
        Dim wl_Res As Boolean

        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectedValue is an Object, so with no employee chosen it is Nothing, which VB
            ' compares as 0; both no selection and an empID of 0 fail here.
            If cboTeamCoordinator.SelectedValue = 0 Then
                Me.errSetCoordinator.SetError(Me.cboTeamCoordinator, "Please select Employee")
                wf_IsValid = False
                Exit Function
            Else
                Me.errSetCoordinator.SetError(Me.cboTeamCoordinator, "")
            End If

            ' Uses the index rather than the value, because the team list holds real pseudo-rows
            ' with values -1 (all teams) and 0 (no team) that must count as valid choices.
            If Me.cboTeam.SelectedIndex = -1 Then
                Me.errSetCoordinator.SetError(Me.cboTeam, "Please select Team")
                wf_IsValid = False
                Exit Function
            Else
                Me.errSetCoordinator.SetError(Me.cboTeam, "")
            End If

            wf_IsValid = True
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    Private Sub frmSetTitleCoordinator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wb_empShowNoTeam_Temp tracks the show-no-team flag of the employee currently in the
            ' combo; it starts as the caller's value and is replaced whenever the team list is
            ' reloaded.
            wb_empShowNoTeam_Temp = wb_empShowNoTeam
            wp_Fill_CoordinatorEmployee()

            If pEmpID > 0 Then
                ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the
                ' team list must be filled explicitly before pTeamID can be selected in it.
                cboTeamCoordinator.SelectedValue = pEmpID
                wp_Fill_Team_ByEmployeeID()
                cboTeam.SelectedValue = pTeamID
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_CoordinatorEmployee()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            Dim ldt_Temp As New DataTable

            ' Lists only active employees whose coordinator is gl_EmpID and whose empAssignLeads
            ' flag is set; the booleans are written as text by ClsValueParser.
            ls_sql = "SELECT empID,empName from Employee " & _
                     "WHERE empCoordinator_empID=" & gl_EmpID & " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
                     " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            ldt_Temp = clsDataStore.Access.FillStatement(ls_sql)

            cboTeamCoordinator.DataSource = ldt_Temp
            cboTeamCoordinator.ValueMember = "empID"
            cboTeamCoordinator.DisplayMember = "empName"
            ' Starts with no employee chosen, so validation fails until one is picked or Load
            ' preselects pEmpID.
            cboTeamCoordinator.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub New()
        MyBase.new()
        wb_IsOkAction = False
     
        InitializeComponent()

        ' Runs after InitializeComponent because TlStrip exists only once that call has built the
        ' controls.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() = True Then
                wp_OK()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectedValue is an Object; assigning it to an Int64 property relies on an implicit
            ' conversion.
            pEmpID = cboTeamCoordinator.SelectedValue
            pEmpName = cboTeamCoordinator.Text
            ' Commits the flag read for the chosen employee, so the caller gets the value that
            ' matches pEmpID.
            wb_empShowNoTeam = wb_empShowNoTeam_Temp

            pTeamID = cboTeam.SelectedValue
            pTeamName = cboTeam.Text

            pIsOkAction = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    REM-------------------------------------------------- Fill Team By EmployeeID---------------------------------------------
    Dim wb_empShowNoTeam_Temp As Boolean
    Private Sub wp_Fill_Team_ByEmployeeID()
        Try
            Dim ls_sql As String = ""
            Dim ldt_temp As New DataTable
            ' Reads the chosen employee's empShowNoTeam flag, which decides below whether a
            ' no-team row is offered.
            ls_sql = "SELECT empShowNoTeam FROM Employee Where empID= " & Me.cboTeamCoordinator.SelectedValue
            wb_empShowNoTeam_Temp = clsDataStore.Access.GetSingleValue(ls_sql)

            ' The first part gives the teams where the employee is a TeamEmployee member; the part
            ' after the UNION gives teams the employee owns, with " (Owner)" added to the name.
            ' Because the names then differ, an owner who is also a member sees that team twice.
            ls_sql = "SELECT t.tID,t.tName from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID WHERE temp.empID=" & Me.cboTeamCoordinator.SelectedValue & _
                      " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ls_sql += " UNION  "
            'Add Owner
            ls_sql += " select t.tID, t.tName + " & "' (Owner)'" & " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.empID=" & _
                       Me.cboTeamCoordinator.SelectedValue & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ls_sql += " UNION "
            ' Pseudo-row with tID -1 is always offered; for example, an employee in two teams gets
            ' three rows, or four when the flag above is set.
            ls_sql += " SELECT -1, ' - ALL TEAM - ' "

            If wb_empShowNoTeam_Temp = True Then
                ls_sql += " UNION "
                ls_sql += " SELECT 0, ' - NO TEAM - ' "
            End If
            ' ORDER BY after a UNION applies to the whole result and sorts every row by the name
            ' column, including the pseudo-rows.
            ls_sql += " ORDER BY t.tName "

            ldt_temp = clsDataStore.Access.FillStatement(ls_sql)
            cboTeam.DataSource = ldt_temp
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' Clears the selection, so after any reload the user must choose a team again before
            ' validation passes.
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fires only for selections the user makes, not for values set from code, so Load calls
    ''' wp_Fill_Team_ByEmployeeID itself.
    ''' </summary>
    Private Sub cboTeamCoordinator_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamCoordinator.SelectionChangeCommitted
        Try
            wp_Fill_Team_ByEmployeeID()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
