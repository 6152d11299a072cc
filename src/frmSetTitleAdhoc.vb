''' <summary>
''' Lets the user pick either a team, optionally narrowed to one of its members or its owner, or a
''' single employee, from lists limited to records whose reporting-to employee is gl_EmpID. The
''' caller presets pTeamID and pEmpID, shows the form, and afterwards reads pIsOkAction, pIsByTeam
''' and the team and employee properties. Load chooses a radio button from pTeamID, and the two
''' radio handlers enable the matching combo boxes and reload their lists through the fill
''' procedures. OK, from the button or Ctrl+O, runs wf_IsValid and then wp_OK, which copies the
''' selections into the properties and closes the form.
''' </summary>
Public Class frmSetTitleAdhoc
#Region "   Variables"
    Private wl_TeamID As Long
    ''' <summary>
    ''' Read in Load to preselect a team, and a non-zero value starts the form in team mode; wp_OK
    ''' overwrites it with the chosen team, or with 0 in employee mode.
    ''' </summary>
    Public Property pTeamID() As Long
        Get
            Return wl_TeamID
        End Get
        Set(ByVal Value As Long)
            wl_TeamID = Value
        End Set
    End Property
    Private ws_TeamName As String
    Public Property pTeamName() As String
        Get
            Return ws_TeamName
        End Get
        Set(ByVal Value As String)
            ws_TeamName = Value
        End Set
    End Property
    Private wl_empID As Long
    ''' <summary>
    ''' Preselects the employee in whichever employee list Load fills; after OK it holds the chosen
    ''' ID, which is 0 when the member list has no selection, because a Nothing SelectedValue
    ''' converts to 0.
    ''' </summary>
    Public Property pEmpID() As Long
        Get
            Return wl_empID
        End Get
        Set(ByVal Value As Long)
            wl_empID = Value
        End Set
    End Property
    Private ws_empName As String
    Public Property pEmpName() As String
        Get
            Return ws_empName
        End Get
        Set(ByVal Value As String)
            ws_empName = Value
        End Set
    End Property
    Private wb_IsOkAction As Boolean = False
    ''' <summary>
    ''' Set to True only by wp_OK just before closing, so it stays False when the form is closed by
    ''' Escape or the Close button.
    ''' </summary>
    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal Value As Boolean)
            wb_IsOkAction = Value
        End Set
    End Property
    Private wb_IsByTeam As Boolean = False
    ''' <summary>
    ''' True when OK was taken in team mode, False in employee mode.
    ''' </summary>
    Public Property pIsByTeam() As Boolean
        Get
            Return wb_IsByTeam
        End Get
        Set(ByVal Value As Boolean)
            wb_IsByTeam = Value
        End Set
    End Property
#End Region

#Region "   Events"
    Private Sub frmSetTitleAdhoc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_rpt As Long
            ' Escape asks for confirmation first; only a Yes answer closes the form.
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                ll_rpt = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_rpt = vbYes Then
                    Call wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O  '' ---------- Ok 
                        ' Ctrl+O follows the same path as btnOk_Click, but only while the OK
                        ' button is both enabled and visible.
                        If btnOk.Enabled And btnOk.Visible Then
                            If wf_IsValid() Then
                                Call wp_OK()
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmSetTitleAdhoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Checking a radio button raises its CheckedChanged handler, which enables the
            ' matching combo boxes and fills their lists.
            If pTeamID <> 0 Then
                rbByTeam.Checked = True
                Call wp_Fillcbo_Team()
                cboByTeam.SelectedValue = pTeamID
                ' SelectedIndex stays -1 when pTeamID is not among the listed teams, for example
                ' an inactive team, and the member list is then left unloaded.
                If cboByTeam.SelectedIndex <> -1 Then
                    Call wp_Fillcbo_Employee_byTeamID()
                    cboByTeamEmployee.SelectedValue = pEmpID
                End If
            Else
                rbByEmployee.Checked = True
                ' cboByEmployee is filled by the CheckedChanged handler that the assignment above
                ' triggers when it changes the button's state.
                cboByEmployee.SelectedValue = pEmpID
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "   Procedure   "
    Private Sub wp_Fillcbo_Team()
        Try
            Dim ldt_combo As DataTable = New DataTable
            ' Lists active teams whose AdhocTeam row reports to gl_EmpID; the condition on att in
            ' the WHERE drops rows where the LEFT JOIN found no match, so only linked teams
            ' appear.
            Dim ls_sql As String = "SELECT t.tID,t.tName from Team t LEFT JOIN AdhocTeam att ON att.tID=t.tID" & _
                        " WHERE att.attReportingTo_EmpID=" & gl_EmpID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                        " ORDER BY t.tName "
            ldt_combo = clsDataStore.Access.FillStatement(ls_sql)
            ' DataSource is bound before ValueMember and DisplayMember, and SelectedIndex is reset
            ' to -1 last so a freshly filled list starts with no team selected.
            cboByTeam.DataSource = ldt_combo
            cboByTeam.ValueMember = "tID"
            cboByTeam.DisplayMember = "tName"
            cboByTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fillcbo_Employee_byTeamID()
        Try
            Dim ldt_combo As DataTable = New DataTable
            ' Members of the selected team who are active and have empAssignLeads set; it expects
            ' cboByTeam to hold a selected value, which both callers ensure first.
            Dim ls_sql As String = "SELECT te.empID, emp.empName FROM  (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID " & _
                        "WHERE te.tID = " & cboByTeam.SelectedValue & " AND emp.empIsActive =" & ClsValueParser.BooleanValue(True) & _
                        " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            ' Adds the team's owner from Team.empID, shown as a space, the name and " (Owner)", so
            ' an owner named Ann reads " Ann (Owner)". The UNION takes its column names from the
            ' first SELECT, which is why empID and empName still bind below. Because the text
            ' differs, an owner who is also a member appears twice.
            ls_sql = ls_sql & " UNION select t.empID, " & Chr(39) & " " & Chr(39) & " + " & "emp.empName + " & Chr(39) & " (Owner)" & _
                     Chr(39) & "" & _
                     " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & cboByTeam.SelectedValue
            ls_sql = ls_sql & " order by emp.empName "
            ldt_combo = clsDataStore.Access.FillStatement(ls_sql)
            cboByTeamEmployee.DataSource = ldt_combo
            cboByTeamEmployee.ValueMember = "empID"
            cboByTeamEmployee.DisplayMember = "empName"
            cboByTeamEmployee.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fillcbo_Employee()
        Try
            Dim ldt_combo As DataTable = New DataTable
            ' Active employees whose AdhocEmployee row reports to gl_EmpID; as with the team
            ' query, the WHERE on ade keeps only matched rows.
            Dim ls_sql As String = "SELECT emp.empID, emp.empName from Employee emp LEFT JOIN AdhocEmployee ade ON ade.empID = emp.empID " & _
                " WHERE ade.ateReportingTo_EmpID= " & gl_EmpID & " And emp.empIsActive = " & ClsValueParser.BooleanValue(True)
            ls_sql = ls_sql & " order by emp.empName "
            ldt_combo = clsDataStore.Access.FillStatement(ls_sql)
            cboByEmployee.DataSource = ldt_combo
            cboByEmployee.ValueMember = "empID"
            cboByEmployee.DisplayMember = "empName"
            cboByEmployee.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "   Shortcut buttons"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Shared by the Close button and the Escape key; closing this way leaves pIsOkAction
    ''' unchanged.
    ''' </summary>
    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user's choice, not for SelectedValue set in code,
    ''' so Load's preselection does not come through here and clear the member list.
    ''' </summary>
    Private Sub cboByTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboByTeam.SelectionChangeCommitted
        Try
            cboByTeamEmployee.SelectedIndex = -1
            Call wp_Fillcbo_Employee_byTeamID()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() Then
                Call wp_OK()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Only the main choice is required, a team in team mode or an employee in employee mode; the
    ''' team member may stay empty. After an exception it returns False because the function falls
    ''' through without a Return.
    ''' </summary>
    Private Function wf_IsValid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If rbByTeam.Checked Then
                ' Fails only when the list has no selection and the text is empty, so text typed
                ' into the box passes; wp_OK then rechecks the list selection.
                If cboByTeam.SelectedIndex = -1 And cboByTeam.Text = "" Then
                    errSetAdhoc.SetError(cboByTeam, "Please select Team from the list")
                    cboByTeam.Focus()
                    Return False
                Else
                    errSetAdhoc.SetError(cboByTeam, "")
                End If
            Else
                If cboByEmployee.SelectedIndex = -1 And cboByEmployee.Text = "" Then
                    errSetAdhoc.SetError(cboByEmployee, "Please select Employee from the list")
                    cboByEmployee.Focus()
                    Return False
                Else
                    errSetAdhoc.SetError(cboByEmployee, "")
                End If
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached only after an exception; on either Return the cursor stays WaitCursor and the
        ' calling handler resets it.
        Me.Cursor = Cursors.Arrow
    End Function
    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Try
            If rbByTeam.Checked Then
                ' The Object-valued SelectedValue is converted implicitly, an empty selection
                ' giving 0. pEmpName takes the displayed text, so an owner row yields the leading
                ' space and " (Owner)".
                pTeamID = cboByTeam.SelectedValue
                pTeamName = cboByTeam.Text
                pEmpID = cboByTeamEmployee.SelectedValue
                pEmpName = cboByTeamEmployee.Text
                pIsByTeam = True

                ' A typed team name with no list selection, paired with an employee, is refused:
                ' the member list is unbound and the form stays open without setting pIsOkAction,
                ' though the properties above are already overwritten.
                If cboByTeam.SelectedIndex = -1 And pEmpID > 0 Then
                    MsgBox("Please select the Team and then Employee.", MsgBoxStyle.Critical, "QuotationTracker")
                    cboByTeamEmployee.DataSource = Nothing
                    Exit Try
                End If
            Else
                pEmpID = cboByEmployee.SelectedValue
                pEmpName = cboByEmployee.Text
                ' Employee mode clears the team fields so the caller does not read a team left
                ' from the preset values.
                pTeamID = 0
                pTeamName = ""
                pIsByTeam = False
            End If
            pIsOkAction = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so switching modes runs this handler
    ''' and rbByEmployee_CheckedChanged, and each fill resets its list to no selection.
    ''' </summary>
    Private Sub rbByTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByTeam.CheckedChanged
        Try
            If rbByTeam.Checked Then
                cboByEmployee.SelectedIndex = -1
                lblByEmployee.Enabled = False
                cboByEmployee.Enabled = False
                Call wp_Fillcbo_Team()
            Else
                lblByEmployee.Enabled = True
                cboByEmployee.Enabled = True
                Call wp_Fillcbo_Employee()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors rbByTeam_CheckedChanged: entering employee mode clears and disables both team combo
    ''' boxes, and leaving it re-enables them and reloads the team list.
    ''' </summary>
    Private Sub rbByEmployee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByEmployee.CheckedChanged
        Try
            If rbByEmployee.Checked Then
                cboByTeam.SelectedIndex = -1
                lblByTeam.Enabled = False
                cboByTeam.Enabled = False
                cboByTeamEmployee.SelectedIndex = -1
                lblByTeamEmployee.Enabled = False
                cboByTeamEmployee.Enabled = False
                Call wp_Fillcbo_Employee()
            Else
                lblByTeam.Enabled = True
                cboByTeam.Enabled = True
                lblByTeamEmployee.Enabled = True
                cboByTeamEmployee.Enabled = True
                Call wp_Fillcbo_Team()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
