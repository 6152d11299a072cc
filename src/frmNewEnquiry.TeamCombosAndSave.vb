' Fills the team and assigned-employee combo boxes and picks a default team for the enquiry title,
' using SQL built by string concatenation and run through clsDataStore.Access.FillStatement. Team
' lookups depend on the logged-in employee (ObjectForm.gl_EmpID) or on wl_Title_empID. The results
' go into the shared title fields wl_Title_TeamID and ws_Title_TeamName. wp_Save validates the
' form, then adds or edits the enquiry depending on wl_enqID and clears the form for the next
' entry. Every method catches its own exceptions, shows them in a message box and restores the
' arrow cursor.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Local Variables "

#End Region

    Private Sub wp_set_Team_FirstTeam()
        Dim dt As New DataTable
        ' The cursor is reset after the Try block rather than in Finally, which works here because
        ' the Catch swallows every exception.
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String

            ' Takes the alphabetically first active team owned by the logged-in employee.
            ls_SQL = "SELECT Top 1 tID,tName " & _
                     "from Team " & _
                     "WHERE empID=" & ObjectForm.gl_EmpID & _
                     " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                     " order by tName "
            dt = clsDataStore.Access.FillStatement(ls_SQL)

            ' With no matching team, Rows(0) throws and the Catch shows the message; the title
            ' fields then keep their earlier values and the employee fields below are not cleared.
            wl_Title_TeamID = CType(dt.Rows(0).Item("tID"), Long)
            ws_Title_TeamName = CType(dt.Rows(0).Item("tName"), String)

            ' Choosing a team this way leaves the title with no employee.
            wl_Title_empID = 0
            ws_Title_empName = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_Combo_Team()
        Dim LoadTable As New DataTable
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String

            ls_SQL = "SELECT tID,tName " & _
                     "from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)

            ' Only a caller identified as "Team" gets the list without the placeholder row, so the
            ' user cannot choose "no team" there.
            Select Case CallingFrm
                Case "Team"

                Case Else
                    ' Adds a row with tID 0 so that "no team" can be picked. UNION also drops
                    ' duplicate rows.
                    ls_SQL = ls_SQL & " UNION SELECT '0',' - NO TEAM - '"
            End Select

            LoadTable = clsDataStore.Access.FillStatement(ls_SQL)
            With cboTeam
                .DataSource = LoadTable
                .ValueMember = "tID"
                .DisplayMember = "tName"
                ' Binding selects the first row by default; -1 leaves the combo blank until the
                ' user chooses.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Combo_Team_By_Employee()
        Dim LoadTable As New DataTable
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ' Unlike wp_Fill_Combo_Team, this lists only active teams owned by the logged-in
            ' employee and adds no placeholder row.
            ls_SQL = "SELECT tID,tName " & _
                     "from Team " & _
                     "WHERE empID=" & ObjectForm.gl_EmpID & _
                     " AND tIsActive =" & ClsValueParser.BooleanValue(True)

            LoadTable = clsDataStore.Access.FillStatement(ls_SQL)
            With cboTeam
                .DataSource = LoadTable
                .ValueMember = "tID"
                .DisplayMember = "tName"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Set_Team_by_EmmployeeID()
        Cursor = Cursors.WaitCursor
        Try
            Dim dt As New DataTable
            Dim ls_SQL As String
            ' The first half lists teams where wl_Title_empID is a member through TeamEmployee;
            ' the owned half below is the only part that also filters on tIsActive.
            ls_SQL = "SELECT t.tID, t.tName " & _
                     "FROM (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID) LEFT JOIN Employee AS emp ON Te.empID= emp.empID  " & _
                     "WHERE te.empID = " & CStr(wl_Title_empID)

            ls_SQL = ls_SQL & " UNION " & _
                     " select t.tID, t.tName + " & "' (Owner)'" & _
                     " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID " & _
                     "where t.empID=" & CStr(wl_Title_empID) & _
                     " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                     " "

            ' The sort applies to the whole UNION, so the alphabetically first team name wins as
            ' the default.
            ls_SQL = ls_SQL & " order by tName "

            dt = clsDataStore.Access.FillStatement(ls_SQL)
            If dt.Rows.Count > 0 Then
                wl_Title_TeamID = CType(dt.Rows(0).Item("tID"), Long)
                ws_Title_TeamName = CType(dt.Rows(0).Item("tName"), String)
            Else
                ' An employee with no team falls back to ID 0, the same value the placeholder row
                ' uses in the team combo.
                wl_Title_TeamID = 0
                ws_Title_TeamName = "- NO TEAM -"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_Combo_Employee_By_TeamID_Org(ByVal TeamId As Long)
        Dim LoadTable As New DataTable
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ' TeamId 0 means "no team": this lists active, lead-assignable employees flagged to
            ' appear without a team, instead of team members.
            If TeamId = 0 Then
                ls_SQL = "SELECT emp.empid, emp.empName " & _
                         "FROM Employee AS emp  " & _
                         "WHERE emp.empShowNoTeam=" & ClsValueParser.BooleanValue(True) & _
                         " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & _
                         " AND emp.empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                         ""

            Else
                ls_SQL = "SELECT te.empID, emp.empName " & _
                         "FROM  (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID " & _
                         "WHERE te.tID = " & CStr(TeamId) & _
                          " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & _
                          " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                         ""
                ' Adds the team's owner under an " (Owner)" label. The leading space sorts the
                ' owner ahead of names that start with a letter.
                ls_SQL = ls_SQL & " UNION " & _
                         "select t.empID, " & "' ' + " & "emp.empName + " & "' (Owner)'" & _
                         " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID " & _
                         "where t.tid= " & CStr(TeamId) & _
                         " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & _
                         " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                         ""
            End If
            ' An empID 0 "unassigned" row is always added, so the combo has at least one entry
            ' even when no employee matches.
            ls_SQL = ls_SQL & " UNION SELECT '0'," & "' - UNASSIGNED - '"

            ' In a UNION the ORDER BY refers to the first SELECT's column, so it sorts the
            ' combined rows by name.
            ls_SQL = ls_SQL & " order by emp.empName "

            LoadTable = clsDataStore.Access.FillStatement(ls_SQL)
            With cboEmpAssignedTo
                .DataSource = LoadTable
                .ValueMember = "empID"
                .DisplayMember = "empName"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Combo_Employee_By_TeamID_Team(ByVal TeamId As Long)
        Dim LoadTable As New DataTable
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String

            ' Same query as the non-zero branch of the _Org variant, with no special case for
            ' TeamId 0. A TeamId of 0 therefore yields only members of team 0 plus the unassigned
            ' row.
            ls_SQL = "SELECT te.empID, emp.empName " & _
                     "FROM  (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID " & _
                     "WHERE te.tID = " & CStr(TeamId) & _
                      " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & _
                      " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                   ""
            ls_SQL = ls_SQL & " UNION " & _
                     "select t.empID, " & "' ' + " & "emp.empName + " & "' (Owner)'" & _
                     " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID " & _
                     "where t.tid= " & CStr(TeamId) & _
                     " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & _
                     " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                     ""

            ls_SQL = ls_SQL & " UNION SELECT '0'," & "' - UNASSIGNED - '"
            ls_SQL = ls_SQL & " order by emp.empName "

            LoadTable = clsDataStore.Access.FillStatement(ls_SQL)
            With cboEmpAssignedTo
                .DataSource = LoadTable
                .ValueMember = "empID"
                .DisplayMember = "empName"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Save()
        Try
            ' A failed validation skips the reset below, so the user's entries stay on the form to
            ' be corrected.
            If Not wf_Isvalid() Then Exit Try
            ' wl_enqID 0 marks an enquiry that is not yet stored.
            If wl_enqID = 0 Then
                Call wp_Add()
            Else
                ' Only enquiries whose status text is exactly "Open" may be edited; any other
                ' status shows the message and leaves the form as it is.
                If Not txtStatus.Text = "Open" Then
                    Dim ls_message As String = ""
                    ls_message = "Cannot modify the lead." & vbCrLf & _
                                "As the status of lead is " & Me.txtStatus.Text & "." & vbCrLf & _
                                "For more details contact your system admin or Galbetia."
                    MsgBox(ls_message, MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
                End If

                Call wp_Edit()
            End If
            ' After a successful add or edit, the form is reset for a new enquiry.
            Call wp_New(0)

            txtName.Focus()

            ' Hides the first product grid column again after the form is reset.
            grdProductDetail.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub


End Class
