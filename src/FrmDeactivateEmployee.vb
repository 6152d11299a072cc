''' <summary>
''' Deactivates one employee and hands their work to a new employee record created under the name
''' typed in txtEmployee. The caller sets EmployeeID and EmployeeName before the form is used,
''' because every query here is built from them. Each keystroke in the name box re-counts the
''' employee's open enquiries and rewrites the note label. Save (button or Ctrl+S) checks the name,
''' asks for confirmation and runs one transaction; only after it commits are the employee grid on
''' ObjFrmEmployee refreshed and cleared and this form closed. Escape and Close instead reset
''' ObjFrmEmployee.wl_DeactivateEmloyeeID to 0 before closing.
''' </summary>
Public Class FrmDeactivateEmployee
    Dim ls_EmployeeName As String
    Dim wl_EmpID As Long
    ''' <summary>
    ''' Set to True by wp_Save only after the commit succeeds, then read by wp_SaveDeactivate to
    ''' decide whether to refresh the employee grid and close.
    ''' </summary>
    Dim wb_Saved As Boolean

    Public Property EmployeeName() As String
        Get
            Return ls_EmployeeName
        End Get
        Set(ByVal vNewValue As String)
            ls_EmployeeName = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Backing field starts at 0, so the enquiry count and the updates would target empID 0 if this
    ''' is never set.
    ''' </summary>
    Public Property EmployeeID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal vNewValue As Long)
            wl_EmpID = vNewValue
        End Set
    End Property

    Private Sub FrmDeactivateEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Dim ll_Confirm As Long
            If e.KeyValue = Keys.Escape Then
                'Ask User For Confirmation,If User Say's Yes Close the Form
                ll_Confirm = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Confirm = vbYes Then
                    Call wp_Close()
                End If
            End If
            ' KeyData carries every modifier, so only plain Ctrl+S matches; Ctrl+Shift+S does not.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S
                        ' Applies the same Enabled and Visible check the button itself enforces,
                        ' so the shortcut cannot save while the button is unavailable.
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            Call wp_SaveDeactivate()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub FrmDeactivateEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SET THE APPICON
        Me.Icon = My.Resources.GalbetiaLogo
        Me.Cursor = Cursors.WaitCursor
        Try
            lblNote.Text = ""
            ' The team combo is loaded only when the global edition value is 5; in other editions
            ' it stays unbound.
            If lg_Edition = 5 Then
                wp_Fill_Combo_Team()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Combo_Team()
        Dim ldt As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = "SELECT tID,tName from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)
            ' UNION removes duplicate rows, so the "no team" row with ID '0' appears once even
            ' though the second SELECT yields one row per Team row. If Team has no rows, that
            ' SELECT returns nothing and the combo is empty.
            ls_SQL = ls_SQL & " UNION SELECT '0',' - NO TEAM - ' FROM Team"
            ldt = clsDataStore.Access.FillStatement(ls_SQL)
            cboTeam.DataSource = ldt
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' Leaves the combo with no selection even though it now has rows.
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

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
        Try
            ' Clears the ID held by the employee form before this form goes away, on both the
            ' Escape path and the Close button path.
            ObjFrmEmployee.wl_DeactivateEmloyeeID = 0
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call wp_SaveDeactivate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SaveDeactivate()
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() Then
                ' wp_Save catches its own errors and returns quietly on Cancel. The grid refresh
                ' and Close below run only when wp_Save committed.
                wb_Saved = False
                Call wp_Save()
                If wb_Saved Then
                    ObjFrmEmployee.wp_fillgrdEmployee()
                    ObjFrmEmployee.wp_Clear()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Save()
        ' FUNCTION : TO Deactivate Employee Details
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL, ls_Message, ls_NewEmployeeName As String
        Dim ll_OpenLeads, ll_NewEmpID As Long
        Dim lb_shownoteam As Boolean
        Dim lTran As New clsDataStore.Access.Transaction
        Try
            ' Appending "" turns a Nothing Text into an empty string for the messages and the
            ' INSERT.
            ls_NewEmployeeName = txtEmployee.Text & ""
            ls_SQL = "select count(*) from enquiry where empid = " & wl_EmpID & " and enqstatus_syscid= 0 "
            ll_OpenLeads = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' Only the confirmation wording depends on the edition; the TeamEmployee and Team
            ' updates below run in every edition.
            Select Case lg_Edition
                Case 5
                    ls_Message = "Do you wish to deactivate " & EmployeeName & " & transfer data to " & ls_NewEmployeeName & "?" & vbCrLf & vbCrLf _
                         & "On clicking Ok," & vbCrLf _
                         & " - New user will be created " & ls_NewEmployeeName & "." & vbCrLf _
                         & " - " & ls_NewEmployeeName & " will be a member of all teams, which " & EmployeeName & " was member of." & vbCrLf _
                         & " - " & ls_NewEmployeeName & " will be a owner of all teams of " & EmployeeName & "." & vbCrLf _
                         & " - " & EmployeeName & " will be deactivated." & vbCrLf & vbCrLf _
                         & "Click Ok to continue, or cancel to ignore."
                Case Else
                    ls_Message = "Do you wish to deactivate " & EmployeeName & " & transfer data to " & ls_NewEmployeeName & "?" & vbCrLf & vbCrLf _
                        & "On clicking Ok," & vbCrLf _
                        & " - New user will be created " & ls_NewEmployeeName & "." & vbCrLf _
                        & " - " & EmployeeName & " will be deactivated." & vbCrLf & vbCrLf _
                        & "Click Ok to continue, or cancel to ignore."
            End Select

            ' On Cancel no transaction is begun and wb_Saved stays False, so the caller leaves the
            ' form open.
            If MessageBox.Show(ls_Message, "Deactivate Employee: " & EmployeeName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                lTran.BeginTransaction()
                ls_SQL = "SELECT empShowNoTeam FROM Employee WHERE empID= " & wl_EmpID
                ' The old employee's show-no-team flag is read inside the transaction so the new
                ' record can inherit it.
                lb_shownoteam = lTran.GetSingleValue(ls_SQL)

                ls_SQL = "UPDATE Employee SET empIsActive=" & ClsValueParser.BooleanValue(False) & " WHERE empID=" & wl_EmpID
                lTran.UpdateStatement(ls_SQL)
                ' Single quotes in the name are doubled for the SQL literal, e.g. O'Neil is
                ' written as 'O''Neil'.
                ls_SQL = "INSERT INTO Employee (empName,empIsActive,empAssignLeads,empShowNoTeam) " _
                        & "VALUES('" & Replace(ls_NewEmployeeName, "'", "''") & "'," & ClsValueParser.BooleanValue(True) & "," & ClsValueParser.BooleanValue(True) & "," & ClsValueParser.BooleanValue(lb_shownoteam) & ")"
                ' The value InsertStatement returns is used as the new employee's empID in every
                ' reassignment that follows.
                ll_NewEmpID = lTran.InsertStatement(ls_SQL)
                ' Only enquiries with status 0 move to the new employee; enquiries with any other
                ' status keep the deactivated empID.
                ls_SQL = "UPDATE Enquiry SET empID=" & ll_NewEmpID & " WHERE empID=" & wl_EmpID & " AND enqStatus_syscID = 0 "
                lTran.UpdateStatement(ls_SQL)

                ' Moves team memberships, then team ownership, from the old ID to the new one.
                ls_SQL = "UPDATE TeamEmployee SET empID=" & ll_NewEmpID & " WHERE empID=" & wl_EmpID
                lTran.UpdateStatement(ls_SQL)
                ls_SQL = "UPDATE Team SET empID=" & ll_NewEmpID & " WHERE empID=" & wl_EmpID
                lTran.UpdateStatement(ls_SQL)
                lTran.CommitTransaction()
                ' Set only after CommitTransaction returns, so a failure at any earlier step
                ' leaves wb_Saved False.
                wb_Saved = True
                MsgBox("Data successfully transferred from '" & EmployeeName & "' To '" & ls_NewEmployeeName & "' " & vbCrLf _
                & "Employee '" & EmployeeName & "' has been deactivated." & vbCrLf _
                & "For New Employee '" & ls_NewEmployeeName & "' Kindly update details such as Login Name, Password, Profile etc.", MsgBoxStyle.Information, "QuotationTracker")
            Else
            End If
        Catch ex As Exception
            ' Any error in the statements above undoes all of them together, so the deactivation,
            ' the insert and the transfers succeed or fail as a unit.
            lTran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function wf_Isvalid() As Boolean
        ' FUNCTION : TO CHECK WHETHER ALL THE REQUIRED DETAILS ARE ENTERED OR NOT
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Trim makes a name of only spaces count as empty.
            If Trim(txtEmployee.Text) = "" Then
                MsgBox("Please Enter New Employee Name", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Marks the text box with the error provider and moves focus there, so the user
                ' sees which field blocked the save.
                errProDeactivate.SetError(txtEmployee, "Please Enter New Employee Name")
                txtEmployee.Focus()
                Return False
            Else
                ' An empty string clears any earlier error mark once a name is present.
                errProDeactivate.SetError(txtEmployee, "")
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    Private Sub wp_showMessage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_OpenLeads As Long
            Dim ls_sql As String
            ' Counts the same open enquiries (status 0) that wp_Save later reassigns, so the
            ' number shown matches what will move.
            ls_sql = "SELECT COUNT(*) FROM Enquiry WHERE empID = " & wl_EmpID & " And enqStatus_syscID= 0 "
            ll_OpenLeads = clsDataStore.Access.GetSingleValue(ls_sql)

            ' Example: with 3 open leads and "Ann" typed, the note reads "3 open leads of
            ' <EmployeeName> would be transferred to Ann".
            lblNote.Text = "Please note : " & ll_OpenLeads & " open leads of " & EmployeeName & " would be transferred to " & txtEmployee.Text & vbCrLf _
                         & EmployeeName & " would be marked as InActive, hence the users access would be blocked." & vbCrLf & vbCrLf _
                         & "Click on Save to continue or Close to cancel"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Replaces the toolbar's default drawing with ClsToolbarRenderer.
        Me.ToolStrip1.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub txtEmployee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmployee.TextChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Runs a database count on every change to the text, including each keystroke, so the
            ' note always shows the current name.
            Call wp_showMessage()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
