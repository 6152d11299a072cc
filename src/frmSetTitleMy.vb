' A modal team picker. On load it fills a combo box from one SQL UNION query and preselects the
' team the caller put in pTeamID. The query returns the current employee's active teams, as member
' or as owner, plus a synthetic " - ALL - " row and, if pEmpShowNoTeam is set, a " - NO TEAM - "
' row. The OK button, Ctrl+O and the NO TEAM menu item write the chosen ID and label into pTeamID
' and pTeamName, set pIsOkAction and close. Escape and the Close button close without touching
' these properties.
Imports System
Imports System.Data
Imports System.Windows.Forms

Public Class frmSetTitleMy

#Region "Variables"
    Private wl_teamID As Long
    Private ws_teamName As String
    ''' <summary>
    ''' Only wp_OK and tsmiMoreNoTeam_Click set this to True, so after the form closes the caller
    ''' can tell a confirmed choice from a cancel.
    ''' </summary>
    Private wb_IsOkAction As Boolean
    ''' <summary>
    ''' Must be set before the form loads, because wp_Fill_My_Team reads it once when it builds the
    ''' list.
    ''' </summary>
    Private wb_empShowNoTeam As Boolean
#End Region

#Region "Properties"
    Public Property pTeamID() As Long
        Get
            Return wl_teamID
        End Get
        Set(ByVal value As Long)
            wl_teamID = value
        End Set
    End Property

    Public Property pTeamName() As String
        Get
            Return ws_teamName
        End Get
        Set(ByVal value As String)
            ws_teamName = value
        End Set
    End Property

    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal value As Boolean)
            wb_IsOkAction = value
        End Set
    End Property

    Public Property pEmpShowNoTeam() As Boolean
        Get
            Return wb_empShowNoTeam
        End Get
        Set(ByVal value As Boolean)
            wb_empShowNoTeam = value
        End Set
    End Property
#End Region

#Region "Form Events"

    Private Sub frmSetTitleMy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Escape asks for confirmation before closing; any other key skips this branch.
            If Not e.KeyValue = Windows.Forms.Keys.Escape Then
                ' nothing
            Else
                Dim gl_Result As Long
                gl_Result = MsgBox("Do you wish to close the window ?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "QuotationTracker")
                If gl_Result = MsgBoxResult.Yes Then
                    wp_Close()
                End If

            End If

            ' Ctrl+O acts like clicking OK, but only while the OK button is enabled and visible,
            ' and it runs the same validation.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O
                        'ok button
                        If btnOk.Enabled = True And btnOk.Visible = True Then
                            If wf_IsValid() Then
                                wp_OK()
                            End If
                        End If
                End Select
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmSetTitleMy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_My_Team()
            ' Runs after the fill has cleared the selection. A pTeamID of -1 selects the ALL row,
            ' and 0 selects the NO TEAM row when that row is listed.
            cboMyTeam.SelectedValue = pTeamID

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_My_Team()
        Dim wdtb_team As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = ""
            ' The first part returns teams the employee belongs to through TeamEmployee. The
            ' second returns teams the employee owns, with " (Owner)" appended to the name. An
            ' owned team the employee also belongs to therefore shows up twice, because UNION only
            ' drops identical rows.
            ls_sql = "SELECT t.tID,t.tName from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                        "WHERE temp.empID=" & ObjectForm.gl_EmpID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "
            ls_sql += " UNION  "
            ls_sql += " select t.tID, t.tName + " & "' (Owner)'" & _
                      " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.empID=" & ObjectForm.gl_EmpID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ls_sql += " UNION "
            ' A synthetic row with tID -1 stands for every team; the optional row with tID 0
            ' stands for no team.
            ls_sql += " SELECT -1, " & "' - ALL - '" & " "
            If wb_empShowNoTeam Then
                ls_sql += " UNION  "
                ls_sql += " SELECT 0, " & "' - NO TEAM - '" & " "
            End If
            ' In a UNION, ORDER BY sorts the combined result, so the synthetic rows are sorted
            ' together with the real teams.
            ls_sql += " ORDER BY t.tName "

            wdtb_team = clsDataStore.Access.FillStatement(ls_sql)

            cboMyTeam.DataSource = wdtb_team
            cboMyTeam.ValueMember = "tID"
            cboMyTeam.DisplayMember = "tName"
            ' Binding a data source auto-selects the first row; clearing it means an unmatched
            ' pTeamID leaves nothing chosen.
            cboMyTeam.SelectedIndex = -1

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
   
#Region "Control part"

    Private Function wf_IsValid() As Boolean
        Dim Result As Boolean

        Me.Cursor = Cursors.WaitCursor
        Try

            ' The check only needs some row to be selected, so the ALL (-1) and NO TEAM (0) rows
            ' both pass.
            If cboMyTeam.SelectedIndex = -1 Then
                errSetMyTeam.SetError(cboMyTeam, "Please select Team")
                Return False
            Else
                ' Clears any error icon left by an earlier failed attempt.
                errSetMyTeam.SetError(cboMyTeam, "")
            End If

            Result = True
            Return Result

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
            GoTo EventExit
        End Try
        Exit Function

EventExit:
        Me.Cursor = Cursors.Arrow
        Return Result
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_Close()

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            Close()

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub New()
        MyBase.New()

        ' Starts as False so that closing without confirming reports a cancel.
        wb_IsOkAction = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
#End Region

#Region "Button OK"
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If wf_IsValid() Then
                wp_OK()
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' SelectedValue comes from the tID column, so it is -1 or 0 for the synthetic rows.
            ' Text is the display name, including any " (Owner)" suffix.
            pTeamID = CLng(cboMyTeam.SelectedValue)
            pTeamName = cboMyTeam.Text
            pIsOkAction = True

            Close()


        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    Private Sub tsmiMoreNoTeam_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiMoreNoTeam.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Confirms "no team" directly with ID 0 and the same label as the list row. This works
            ' whatever is selected and even when pEmpShowNoTeam kept that row out of the list.
            pTeamID = 0
            pTeamName = " - NO TEAM - "
            pIsOkAction = True

            Close()

        Catch Ex As Exception
            MsgBox(Ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
