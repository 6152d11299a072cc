''' <summary>
''' A dialog that lets the user choose one of their own active teams and, optionally, an employee of
''' that team, then hands the choice back through its public properties. The caller may set pTeamID,
''' pEmpID and pEmployee_IsVisible before showing it, because Load reads them once to preselect rows
''' and to hide the employee row. Picking a team refills the employee list. OK or Ctrl+O checks the
''' selections, copies them into the properties, sets pIsOkAction and closes. The caller reads
''' pIsOkAction to tell a confirmed choice from a cancelled one.
''' </summary>
Public Class frmSetTitleTeam
    Private wl_TeamID As Long
    Private ws_TeamName As String

    Private wl_empID As Long
    Private ws_empName As String


    ''' <summary>
    ''' Only wp_OK sets this to True, so closing the form any other way leaves it False.
    ''' </summary>
    Private wb_IsOkAction As Boolean = False
    ''' <summary>
    ''' Must be set before the form loads, because wp_ShowEmployee reads it only once, from Load.
    ''' </summary>
    Private wb_Employee_IsVisible As Boolean = True

    Public Property pEmployee_IsVisible() As Boolean
        Get
            Return wb_Employee_IsVisible
        End Get
        Set(ByVal value As Boolean)
            wb_Employee_IsVisible = value
        End Set
    End Property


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

    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal Value As Boolean)
            wb_IsOkAction = Value
        End Set
    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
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
        InitializeComponent()
        ' The renderer is assigned after InitializeComponent because the toolbar control exists
        ' only from then on.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub


    Private Sub frmSetTitleTeam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Dim l_select As Long
        Try
            If e.KeyValue = Keys.Escape Then
                l_select = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If l_select = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            ' Ctrl+O acts like the OK button, but only while that button is enabled and visible.
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData carries the key code and the modifier flags together, so this
                    ' matches Ctrl+O exactly; Ctrl+Shift+O does not match.
                    Case Keys.O + Keys.Control
                        If btnOk.Enabled = True And btnOk.Visible = True Then
                            If wf_IsValid() Then
                                wp_OK()
                            End If
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmSetTitleTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Fillcbo_Team()
            ' The employee list is filled here by hand, because a selection set in code does not
            ' raise SelectionChangeCommitted. A pEmpID of 0 preselects the "- ALL -" row.
            If pTeamID > 0 Then
                cboTeam.SelectedValue = pTeamID
                wp_Fill_Employee()
                cboEmployee.SelectedValue = pEmpID
            End If

            wp_ShowEmployee()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_ShowEmployee()
        Me.Cursor = Cursors.WaitCursor
        Try

            If pEmployee_IsVisible = False Then
                lblEmployee.Visible = False
                cboEmployee.Visible = False
                ' Shrinks the form to cover the hidden employee row. wf_IsValid then skips the
                ' employee check, because cboEmployee.Visible is False.
                Me.Height = 190
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fillcbo_Team()
        Dim dt_Team As DataTable = New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Lists only active teams whose owner is the current user (gl_EmpID), sorted by name.
            ' ClsValueParser supplies the literal for True.
            Dim s_sql As String = "SELECT tID,tName from Team " & _
                "WHERE empID=" & (gl_EmpID) & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " Order by tName "
            dt_Team = clsDataStore.Access.FillStatement(s_sql)

            cboTeam.DataSource = dt_Team
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' Starts with nothing selected, so the user has to choose a team on purpose.
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Employee()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim dt_Emp As DataTable = New DataTable
            ' Combines three sources. The first is active team members with empAssignLeads set.
            ' The second is the team owner, shown with a leading space and " (Owner)". The third
            ' is a made-up row with empID 0 for "- ALL -". UNION drops only identical rows, so an
            ' owner who is also a member shows up twice under two different names. Both extra rows
            ' begin with a space, which in an ordinary character ordering places them ahead of the
            ' plain names.
            Dim s_Sql As String = "SELECT te.empID, emp.empName " & _
                    "FROM  (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) " & _
                    "LEFT JOIN Team ON Team.tID= te.tID " & _
                    "WHERE te.tID = " & cboTeam.SelectedValue & " AND emp.empIsActive =" & ClsValueParser.BooleanValue(True) & _
                    " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
            s_Sql += " UNION select t.empID, " & _
               "' ' + " & "emp.empName + " & "' (Owner)'" & _
               " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & cboTeam.SelectedValue

            s_Sql += " UNION "
            s_Sql += " SELECT 0 as empID, ' - ALL - ' AS empName "
            s_Sql += " order by emp.empName "
            dt_Emp = clsDataStore.Access.FillStatement(s_Sql)

            cboEmployee.DataSource = dt_Emp
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            ' Clearing the selection after every refill stops an employee from an earlier team
            ' from staying selected.
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function wf_IsValid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty selection gives Nothing, which VB's loose comparison treats as 0, so "no
            ' team chosen" fails this check.
            If cboTeam.SelectedValue = 0 Then
                errSetTeam.SetError(cboTeam, "Please select Team")
                wf_IsValid = False
                Exit Function
            Else
                errSetTeam.SetError(cboTeam, "")

            End If

            ' The "- ALL -" row has a real index, so choosing it passes. Only a missing choice
            ' fails, and only while the employee list is shown.
            If cboEmployee.SelectedIndex = -1 And cboEmployee.Visible = True Then
                errSetTeam.SetError(cboEmployee, "Please select Employee the list")
                wf_IsValid = False
                Exit Function
            Else
                errSetTeam.SetError(cboEmployee, "")

            End If

            wf_IsValid = True
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' This event fires only when the user picks a team, not when Load sets one in code.
    ''' </summary>
    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Employee()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValid() = True Then
                wp_OK()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The name properties take the text shown in the combo boxes. For an owner, that text
            ' includes the leading space and " (Owner)". A pEmpID of 0 means "- ALL -" was chosen.
            pTeamID = cboTeam.SelectedValue
            pTeamName = cboTeam.Text


            pEmpID = cboEmployee.SelectedValue
            pEmpName = cboEmployee.Text
            ' The flag is set before Close so the caller can read it once the dialog returns.
            pIsOkAction = True
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
