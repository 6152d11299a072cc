' Sets up the quotation form's title context, meaning the employee and team the form is scoped to,
' and the team and created-by combos that show it, along with a few small UI handlers.
' wp_set_Title_onLoad picks the first title values from CallingMenu (and from lg_Edition) using
' helper queries on the Employee and Team tables. wp_Fill_OnLoad then binds cboTeam and
' cboCreatedBy and selects those values, so it has to run after the title fields are set.
' tsptitle_Click lets the user change the title through a dialog chosen by CallingMenu and then
' reloads with wp_New(0), wp_SetIcon and wp_Fill_QuotationGrid. SQL is built by string
' concatenation and run through clsDataStore.Access, and every handler catches its own exceptions
' and shows them in a MsgBox.
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Form related Methods/ProcedureCalling"
    ''' <summary>
    ''' Binds cboCreatedBy to active employees who can be assigned leads and whose coordinator is
    ''' gl_EmpID. If no employee matches, the combo is simply empty.
    ''' </summary>
    Private Sub wp_Fill_CoordinatorEmployee()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_OneDataTable As New DataTable
            Dim ls_sql As String
            ls_sql = "SELECT empID,empName" & _
             " from Employee WHERE empCoordinator_empID=" & gl_EmpID & _
             " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
             " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
            ""
            ldt_OneDataTable = clsDataStore.Access.FillStatement(ls_sql)
            cboCreatedBy.DataSource = ldt_OneDataTable
            cboCreatedBy.ValueMember = "empID"
            cboCreatedBy.DisplayMember = "empName"
            ' Binding a DataSource auto-selects the first row, so resetting the index to -1 leaves
            ' the combo blank until a value is chosen.
            cboCreatedBy.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Runs after the Catch as well, because the Catch swallows the exception, so the cursor is
        ' restored even when the query fails.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnRound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRound.Click
        Try
            Dim ld_temp As Double
            ' Val returns 0 for empty or non-numeric text, so a blank tax box still yields a
            ' total.
            ld_temp = Val(txtGrossTotal.Text) + Val(txtTaxAmount.Text)
            Dim liTemp As Double
            ' Takes the fractional part of the total. Example: 1000.40 + 180.07 = 1180.47, Int
            ' gives 1180, leaving 0.47. Because Int floors, a negative total such as -12.30 gives
            ' -13 and a fraction of 0.70.
            liTemp = ld_temp - Int(ld_temp)
            ' Rounds to two decimals to remove floating-point noise (0.4699999 becomes 0.47) and
            ' negates it, so the rounding field shows -0.47 and cancels the paise/cents part of
            ' the 1180.47 example.
            txtRounding.Text = -Math.Round(liTemp, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Prints the quotation by calling wp_GetReport with True. The letterhead handler below differs
    ''' only in passing False.
    ''' </summary>
    Private Sub tsmiPlainPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPlainPaper.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLetterHead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiLetterHead.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiReverseCalculator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiReverseCalculator.Click
        Try
            Dim lfrm As New frmReverseCalculation
            lfrm.ShowDialog()
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' disposed explicitly here.
            lfrm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub txtQuotno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuotno.TextChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The literal "auto" gets the grey, regular placeholder style. Any other text, such as
            ' an assigned quotation number, gets the bold blue style that matches the underline
            ' drawn in utpcGeneral_Paint.
            If txtQuotno.Text = "auto" Then
                txtQuotno.ForeColor = Color.DarkGray
                txtQuotno.Font = New Font("Tahoma", 9.75, FontStyle.Regular)
            Else
                txtQuotno.ForeColor = Color.FromArgb(37, 107, 142)
                txtQuotno.Font = New Font("Bookman Old Style", 12, FontStyle.Bold)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub txtCusName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCusName.KeyDown
        Try
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData must equal exactly Ctrl+L. Adding another modifier such as Shift
                    ' produces a different value and does not match.
                    Case (Keys.Control Or Keys.L)
                        ' The shortcut works only while the add-customer button is both enabled
                        ' and visible, so it follows the same availability rules as the button
                        ' itself.
                        If btnAddCustomer.Enabled And btnAddCustomer.Visible Then
                            wp_Add_Customer()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub utpcGeneral_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles utpcGeneral.Paint
        Try
            ' The rectangle is widened and pushed down around txtQuotno so that the line lands a
            ' few pixels below the text box instead of on its edge.
            Dim borderRectangle As New Rectangle(txtQuotno.Location.X - 2, txtQuotno.Location.Y - 2, txtQuotno.Width + 5, txtQuotno.Height + 8)
            ' The top, left and right sides are drawn with zero width and style None, so only a
            ' one-pixel solid bottom line in the quotation-number colour is painted, which looks
            ' like an underline.
            ControlPaint.DrawBorder(e.Graphics, _
                                    borderRectangle, _
                                    Color.White, 0, _
                                    ButtonBorderStyle.None, _
                                    Color.White, 0, _
                                    ButtonBorderStyle.None, _
                                    Color.White, 0, _
                                    ButtonBorderStyle.None, _
                                    Color.FromArgb(37, 107, 142), 1, _
                                    ButtonBorderStyle.Solid)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub txtLead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLead.KeyDown
        Dim lfrm As frmQuotationShowLead
        Try
            If e.Control Then
                Select Case e.KeyData
                    Case (Keys.Control Or Keys.L)
                        If btnLeadOpen.Enabled And btnLeadOpen.Visible Then
                            ' A nonzero wl_qhID means a quotation header already exists, so the
                            ' lead is locked and the lead dialog never opens.
                            If wl_qhID <> 0 Then
                                MsgBox("Lead can not be modified, as Quotation is already generated.", MsgBoxStyle.Exclamation, "QuotationTracker")
                                Exit Sub
                            End If
                            lfrm = New frmQuotationShowLead
                            lfrm.CallingMenu = CallingMenu
                            lfrm.ShowDialog()
                            lfrm.Dispose()
                        End If
                End Select
            End If
            ' Runs for every key, not just Ctrl+L, so typed characters never reach txtLead and the
            ' lead can only be set through the dialog. The early Exit Sub and the exception path
            ' skip this line.
            e.SuppressKeyPress = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closing only hides the search box, so it can be shown again later with its current
            ' state.
            ultraSearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets the initial title fields (wl_Title_empID, wl_Title_TeamID, names and the show-no-team
    ''' flag) from CallingMenu. The value -1 is used to mean all employees or all teams.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case CallingMenuList.MySelf
                        ' MySelf scopes the form to the logged-in user with no specific team (-1,
                        ' shown as " - ALL - ").
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName
                        wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "

                    Case CallingMenuList.Coordinator
                        ' The order matters here: wp_Set_Team_by_EmmployeeID reads the
                        ' wl_Title_empID that wp_set_Coordinator_FirstEmployee has just set.
                        wp_set_Coordinator_FirstEmployee()
                        wp_Set_Team_by_EmmployeeID()

                    Case CallingMenuList.Team
                        wp_set_Team_FirstTeam()

                    Case CallingMenuList.Organization
                        ' Organization starts unfiltered, with both team and employee at -1.
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1

                End Select
            Else
                ' When lg_Edition is not 5, only MySelf and Organization change the title. Any
                ' other CallingMenu leaves the title fields as they were.
                Select Case CallingMenu
                    Case CallingMenuList.MySelf
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName

                    Case CallingMenuList.Organization
                        wl_Title_empID = -1

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the active teams gl_EmpID belongs to. Both outcomes set the team to -1, and only the
    ''' display name differs: " - NO TEAM - " when the count is 0, " - ALL TEAM - " otherwise.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ll_Count As Long
        Dim ls_sql As String
        Dim ldt_Team As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The WHERE clause on temp.empID drops the rows the LEFT JOIN would pad with nulls, so
            ' only teams with a matching membership are counted.
            ls_sql = " SELECT Count(t.tID) " & _
                     " from Team t " & _
                     "LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                     " WHERE temp.empID = " & gl_EmpID & _
                     " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            ll_Count = clsDataStore.Access.GetSingleValue(ls_sql)

            If ll_Count = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL TEAM - "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_set_Coordinator_FirstEmployee()
        Dim ldt_Employee As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ' Picks the alphabetically first active, lead-assignable employee coordinated by
            ' gl_EmpID. This is the same filter wp_Fill_CoordinatorEmployee uses for the combo.
            ls_sql = "SELECT Top 1 empID,empName,empShowNoTeam" & _
                    " from Employee WHERE empCoordinator_empID=" & gl_EmpID & _
                    " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
                    " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                    " order by empName "
            ldt_Employee = clsDataStore.Access.FillStatement(ls_sql)
            ' If the query returns no rows, Rows(0) throws. The Catch then shows the message and
            ' leaves all three title fields unchanged.
            wl_Title_empID = ldt_Employee.Rows(0)("empID")
            ws_Title_empName = ldt_Employee.Rows(0)("empName")
            wb_Title_Employee_ShowNoTeam = ldt_Employee.Rows(0)("empShowNoTeam")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Chooses a default team for wl_Title_empID, taken from the teams the employee belongs to
    ''' combined with the active teams the employee owns.
    ''' </summary>
    Private Sub wp_Set_Team_by_EmmployeeID()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_Team As New DataTable
            Dim ls_sql As String
            ls_sql = "SELECT t.tID, t.tName" + _
                    " FROM (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID)" + _
                    " LEFT JOIN Employee AS emp" + _
                    " ON Te.empID= emp.empID" + _
                    " WHERE te.empID = " & wl_Title_empID & _
                    " AND t.tIsActive= " & ClsValueParser.BooleanValue(True)

            ' UNION removes only identical rows. Owned teams get the " (Owner)" suffix, so a team
            ' the employee both belongs to and owns appears twice.
            ls_sql = ls_sql + " UNION "

            ls_sql = ls_sql + _
                    " select t.tID, " & _
                    "t.tName + " & "' (Owner)'" & _
                    " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID" & _
                    " where t.empID=" & wl_Title_empID & _
                    " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                    " "

            ' The ORDER BY applies to the combined result. Example: a member of "Sales" who owns
            ' "Alpha" gets "Alpha (Owner)" first, and that becomes the title team name, suffix
            ' included.
            ls_sql = ls_sql + " order by tName "
            ldt_Team = clsDataStore.Access.FillStatement(ls_sql)

            If ldt_Team.Rows.Count > 0 Then
                wl_Title_TeamID = ldt_Team.Rows(0)("tID")
                ws_Title_TeamName = ldt_Team.Rows(0)("tName")
            Else
                ' With no teams found, the team ID becomes 0 rather than -1, matching the ID of
                ' the synthetic NO TEAM row added in the combo-fill methods.
                wl_Title_TeamID = 0
                ws_Title_TeamName = "- NO TEAM -"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_set_Team_FirstTeam()
        Dim ldt_Team As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ' Takes the alphabetically first active team owned by gl_EmpID, through Team.empID
            ' rather than membership. If the user owns no team, Rows(0) throws and the title stays
            ' unchanged.
            ls_sql = "SELECT Top 1 tID,tName" & _
                     " from Team WHERE empID=" & gl_EmpID & _
                     " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                     " order by tName "
            ldt_Team = clsDataStore.Access.FillStatement(ls_sql)
            wl_Title_TeamID = ldt_Team.Rows(0)("tID")
            ws_Title_TeamName = ldt_Team.Rows(0)("tName")
            ' A team-scoped title starts with no particular employee selected, so the employee is
            ' cleared to 0 and an empty name.
            wl_Title_empID = 0
            ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the title dialog that matches CallingMenu, seeded with the current title values. The
    ''' title changes only when the dialog reports pIsOkAction, and in that case the form is reset
    ''' and the quotation grid reloaded.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case CallingMenuList.MySelf
                        Dim lfrm_Myself As New frmSetTitleMy
                        lfrm_Myself.pTeamID = wl_Title_TeamID
                        lfrm_Myself.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        lfrm_Myself.ShowDialog()
                        If lfrm_Myself.pIsOkAction Then
                            'MySelf
                            wl_Title_TeamID = lfrm_Myself.pTeamID
                            ws_Title_TeamName = lfrm_Myself.pTeamName
                            ' The reset runs only after the new title values are stored, because
                            ' wp_New, wp_SetIcon and wp_Fill_QuotationGrid run with the updated
                            ' title fields.
                            wp_New(0)
                            wp_SetIcon()
                            wp_Fill_QuotationGrid()

                            ' A specific team locks cboTeam to that team. With -1 (all teams) the
                            ' combo's enabled state is left as it was.
                            If wl_Title_TeamID <> -1 Then
                                cboTeam.SelectedValue = wl_Title_TeamID
                                cboTeam.Enabled = False
                            End If

                        End If
                        lfrm_Myself.Dispose()
                        lfrm_Myself = Nothing

                    Case CallingMenuList.Coordinator
                        Dim lfrm_Coordinator As New frmSetTitleCoordinator
                        lfrm_Coordinator.pEmpID = wl_Title_empID
                        lfrm_Coordinator.pTeamID = wl_Title_TeamID
                        lfrm_Coordinator.ShowDialog()
                        If lfrm_Coordinator.pIsOkAction Then
                            'Coordinator
                            wl_Title_empID = lfrm_Coordinator.pEmpID
                            ws_Title_empName = lfrm_Coordinator.pEmpName
                            wb_Title_Employee_ShowNoTeam = lfrm_Coordinator.pEmpShowNoTeam
                            wl_Title_TeamID = lfrm_Coordinator.pTeamID
                            ws_Title_TeamName = lfrm_Coordinator.pTeamName
                            ' The coordinator's team list depends on the chosen employee, so it is
                            ' refilled before the form is reset.
                            wp_Fill_Coordinator_team()
                            wp_New(0)
                            wp_SetIcon()
                            wp_Fill_QuotationGrid()
                        End If
                        lfrm_Coordinator.Dispose()
                        lfrm_Coordinator = Nothing

                    Case CallingMenuList.Team
                        Dim lfrm_Team As New frmSetTitleTeam
                        lfrm_Team.pTeamID = wl_Title_TeamID
                        lfrm_Team.pEmpID = wl_Title_empID
                        lfrm_Team.ShowDialog()
                        If lfrm_Team.pIsOkAction Then
                            wl_Title_TeamID = lfrm_Team.pTeamID
                            ws_Title_TeamName = lfrm_Team.pTeamName
                            wl_Title_empID = lfrm_Team.pEmpID
                            ws_Title_empName = lfrm_Team.pEmpName
                            wp_New(0)
                            wp_SetIcon()
                            wp_Fill_QuotationGrid()
                        End If
                        lfrm_Team.Dispose()
                        lfrm_Team = Nothing

                    Case CallingMenuList.Organization
                        Dim lfrm_Organization As New frmSetTitleOrganization
                        lfrm_Organization.pTeamID = wl_Title_TeamID
                        lfrm_Organization.pEmpID = wl_Title_empID
                        lfrm_Organization.ShowDialog()
                        If lfrm_Organization.pIsOkAction Then
                            wl_Title_empID = lfrm_Organization.pEmpID
                            ws_Title_empName = lfrm_Organization.pEmpName
                            wb_Title_Employee_ShowNoTeam = lfrm_Organization.pEmpShowNoTeam
                            wl_Title_TeamID = lfrm_Organization.pTeamID
                            ws_Title_TeamName = lfrm_Organization.pTeamName
                            wp_New(0)
                            wp_SetIcon()
                            wp_Fill_QuotationGrid()
                        End If
                        lfrm_Organization.Dispose()
                        lfrm_Organization = Nothing
                End Select
            Else
                ' When lg_Edition is not 5, only Organization has a title dialog, and it selects
                ' an employee only. Clicking the title under any other menu does nothing.
                If CallingMenu = CallingMenuList.Organization Then
                    Dim lfrm_Organization As New frmSetTitleOrganization_Others
                    lfrm_Organization.pEmpID = wl_Title_empID
                    lfrm_Organization.ShowDialog()

                    If lfrm_Organization.pIsOkAction Then
                        wl_Title_empID = lfrm_Organization.pEmpID
                        ws_Title_empName = lfrm_Organization.pEmpName
                        wp_New(0)
                        wp_SetIcon()
                        wp_Fill_QuotationGrid()
                    End If
                    ' Each dialog is disposed after ShowDialog whether or not OK was pressed,
                    ' because modal forms are not disposed automatically on close.
                    lfrm_Organization.Dispose()
                    lfrm_Organization = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Binds cboTeam and cboCreatedBy according to CallingMenu and selects the current title
    ''' values. Those fields must already be set, or the selections will not match.
    ''' </summary>
    Private Sub wp_Fill_OnLoad()
        Try
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case CallingMenuList.MySelf
                        ' MySelf lists the user's own and owned teams, then fixes cboCreatedBy to
                        ' the user so quotations cannot be created for someone else.
                        wp_Fill_My_team()
                        wp_fill_CboEmployee()
                        cboCreatedBy.SelectedValue = wl_Title_empID
                        cboCreatedBy.Enabled = False

                    Case CallingMenuList.Coordinator
                        wp_Fill_Combo_Team()
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True
                        Else
                            cboTeam.Enabled = False
                        End If
                        wp_fill_CboEmployee()
                        ' The employee is fixed to the coordinator's chosen employee. The team
                        ' stays editable only when the title team is -1 (any team).
                        cboCreatedBy.SelectedValue = wl_Title_empID
                        cboCreatedBy.Enabled = False
                        cboTeam.SelectedValue = wl_Title_TeamID
                        cboTeam.Enabled = (wl_Title_TeamID = -1)

                    Case CallingMenuList.Team
                        wp_Fill_Combo_Team_By_Employee()
                        ' If the user has no teams, no selection is made and the title falls back
                        ' to team 0 with the name "<No Team>".
                        If cboTeam.Items.Count > 0 Then
                            cboTeam.SelectedValue = wl_Title_TeamID
                            wp_Fill_Combo_Employee_By_TeamID_Team(wl_Title_TeamID)
                            cboTeam.Enabled = False
                        Else
                            wl_Title_TeamID = 0
                            ws_Title_TeamName = "<No Team>"
                        End If

                    Case CallingMenuList.Organization
                        If lg_Edition = 5 Then
                            ' Under Organization the team list comes from wp_Fill_Combo_Team,
                            ' which includes the synthetic NO TEAM row.
                            wp_Fill_Combo_Team()
                        Else
                            wp_fill_CboEmployee()
                        End If
                End Select
            Else
                Select Case CallingMenu
                    Case CallingMenuList.MySelf
                        wp_fill_CboEmployee()
                        cboCreatedBy.SelectedValue = wl_Title_empID
                        cboCreatedBy.Enabled = False

                    Case CallingMenuList.Organization
                        wp_fill_CboEmployee()

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Lists the active teams gl_EmpID belongs to, plus the teams gl_EmpID owns with the " (Owner)"
    ''' suffix. It uses gl_EmpID, not wl_Title_empID.
    ''' </summary>
    Private Sub wp_Fill_My_team()
        Try
            Dim ldt_MyTeam As DataTable
            Dim ls_Sql As String = ""

            ldt_MyTeam = New DataTable

            ls_Sql = "SELECT t.tID,t.tName" + _
                     " from Team t" + _
                     " LEFT JOIN TeamEmployee temp" + _
                     " ON temp.tID=t.tID" + _
                     " WHERE temp.empID=" & gl_EmpID & _
                     " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                     " "

            ls_Sql += " UNION "


            ls_Sql = ls_Sql + _
                    " select t.tID, " & _
                        "t.tName + " & "' (Owner)'" & _
                    " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID" & _
                    " where t.empID=" & gl_EmpID & _
                    " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                    " "


            ' When the title employee's show-no-team flag is set, a synthetic row with tID 0 is
            ' added so quotations can be assigned to no team.
            If wb_Title_Employee_ShowNoTeam Then
                ls_Sql += " UNION "
                ls_Sql += "SELECT 0 AS tID, '- NO TEAM -' AS tName "
            End If

            ' The union's column names come from the first SELECT, so tID and tName exist for
            ' ValueMember and DisplayMember whichever branches are included.
            ldt_MyTeam = clsDataStore.Access.FillStatement(ls_Sql)
            cboTeam.DataSource = ldt_MyTeam
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Binds cboTeam to every active team. Only the Team menu leaves out the synthetic NO TEAM row
    ''' with tID 0.
    ''' </summary>
    Private Sub wp_Fill_Combo_Team()
        Dim ldt_AllTeam As DataTable
        Dim ls_sql As String

        ldt_AllTeam = New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            ls_sql = "SELECT tID,tName" & _
                     " from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)
            Select Case CallingMenu
                Case CallingMenuList.Team
                Case Else
                    ' This NO TEAM text has surrounding spaces (' - NO TEAM - '), unlike the '- NO
                    ' TEAM -' used in wp_Fill_My_team, so the displayed label depends on which
                    ' method filled the combo.
                    ls_sql = ls_sql + " UNION SELECT 0 AS tID,' - NO TEAM - ' AS tName "
            End Select

            ' No ORDER BY is applied, so the row order is whatever the database returns.
            ldt_AllTeam = clsDataStore.Access.FillStatement(ls_sql)
            cboTeam.DataSource = ldt_AllTeam
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
