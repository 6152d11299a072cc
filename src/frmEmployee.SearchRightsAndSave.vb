' Drives the employee form's search list, rights-based button states, ad hoc team and employee
' lists, and the save path. Queries are built as SQL strings, run through clsDataStore.Access, and
' bound straight to grids and combo boxes. The bw_Add, bw_Modify and bw_Delete flags are passed to
' wf_CheckModuleRights in wp_CheckRightsOnLoad, which then reads them, and
' wp_CheckRightsOnGridClick reads bw_Modify later. wl_EmpID decides whether wp_Save adds or edits.
' wp_AddtableStyles refers to grid columns by position, so it only works after the grids are bound
' to result sets with the expected column order.
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster
    ' Searching
    Private Sub wp_Search()
        ' The builder takes the base query first and then one condition per filled-in filter;
        ' GetQuery later joins them into the final statement.
        Dim lo_WhereClause As New ClsConditionBuilder()
        Dim ls_SQL As String
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Column order matters: wp_AddtableStyles styles grdEmployee by index, so empID must
            ' stay at 0, empName at 1, empLoginID at 5, ProfileName at 6 and Is Active at 7.
            ls_SQL = "SELECT Employee.empID," _
                & "Employee.empName," _
                & "Employee.empAddress," _
                & "Employee.empEmail," _
                & "Employee.empTelNo," _
                & "Employee.empLoginID," _
                & "Profile.profName AS ProfileName, " _
                & "empIsActive as [Is Active] " _
                & " FROM Employee LEFT JOIN Profile ON Employee.profID=Profile.profID"

            lo_WhereClause.BaseQuery = ls_SQL

            ' An empty name box adds no condition and only clears any earlier error mark, so a
            ' blank search lists every employee.
            If txtSearchName.Text <> "" Then
                ' A rejected name shows the error beside the box and leaves before any query runs,
                ' so the grid keeps its previous results.
                If HasSpecialChr(txtSearchName.Text) = True Then
                    errProvider.SetError(txtSearchName, "A search string cannot contain any of the following characters:" _
                                                 + vbNewLine + "',*,[,]")
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchName, "")
                    ' Single quotes are doubled so the text stays inside the SQL string literal,
                    ' e.g. O'Neil is sent as O''Neil.
                    lo_WhereClause.Add("empName", ClsConditionBuilder.ComparisionOperator.Contains, _
                                ClsConditionBuilder.DataType.StringType, txtSearchName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSearchName, "")
            End If

            ' The second text filter's column is picked by cboSearchText.SelectedValue, from 1 to
            ' 6; any other value adds no condition even when text was typed.
            If txtSearchValue.Text <> "" Then
                If HasSpecialChr(txtSearchValue.Text) = True Then
                    errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" _
                                                 + vbNewLine + "',*,[,]")
                    ' This early exit leaves the cursor unchanged here, but the Finally block
                    ' still sets it back to the arrow.
                    Exit Sub
                Else

                    errProvider.SetError(txtSearchValue, "")

                    Dim lsl_SearchValue As Object
                    lsl_SearchValue = cboSearchText.SelectedValue
                    If lsl_SearchValue = 1 Then
                        lo_WhereClause.Add("Employee.empAddress", ClsConditionBuilder.ComparisionOperator.Contains, _
                                   ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lsl_SearchValue = 2 Then
                        lo_WhereClause.Add("Employee.empTelNo", ClsConditionBuilder.ComparisionOperator.Contains, _
                                  ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lsl_SearchValue = 3 Then
                        lo_WhereClause.Add("Employee.empMobileNo", ClsConditionBuilder.ComparisionOperator.Contains, _
                               ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lsl_SearchValue = 4 Then
                        lo_WhereClause.Add("Employee.empEmail", ClsConditionBuilder.ComparisionOperator.Contains, _
                               ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    ElseIf lsl_SearchValue = 5 Then
                        lo_WhereClause.Add("Employee.empRemarks", ClsConditionBuilder.ComparisionOperator.Contains, _
                               ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    ElseIf lsl_SearchValue = 6 Then
                        lo_WhereClause.Add("Employee.empLoginID", ClsConditionBuilder.ComparisionOperator.Contains, _
                               ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    End If
                End If


            End If

            ' The combo filter applies only when cboSearchValue has a selection. cboSearchCombo
            ' decides the column: 1 matches on profile and 2 on coordinator. Both use numeric
            ' equality, so the selected value is passed unquoted.
            If IsNothing(cboSearchValue.SelectedValue) = False Then
                Dim lsl_SearchValue As Object
                lsl_SearchValue = cboSearchCombo.SelectedValue
                If lsl_SearchValue = 1 Then
                    lo_WhereClause.Add("Employee.profID", ClsConditionBuilder.ComparisionOperator.Equals, _
                               ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                ElseIf lsl_SearchValue = 2 Then
                    lo_WhereClause.Add("Employee.empCoordinator_empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                              ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                End If
            End If

            ' The ORDER BY is appended after GetQuery so it follows any WHERE part. With no
            ' filters the result matches wp_ShowAll except that the email and telephone columns
            ' swap places, and both are hidden anyway.
            ls_SQL = lo_WhereClause.GetQuery
            ls_SQL = ls_SQL & " Order by empName"
            ' Binding replaces the whole grid content, and ClearSelection then stops the first row
            ' from appearing selected by default.
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            grdEmployee.ClearSelection()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally runs on every exit, including both early Exit Subs, so the cursor always
            ' returns to the arrow.
            ls_SQL = Nothing
            lo_WhereClause = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Lists every employee with no filter. Here the ORDER BY is inside the SQL string itself, not
    ''' appended as in wp_Search.
    ''' </summary>
    Private Sub wp_ShowAll()
        Me.Cursor = Cursors.Arrow
        ' The arrow is set and then replaced at once, so the net effect is the wait cursor until
        ' the arrow is restored at the end.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = "SELECT Employee.empID," _
               & "Employee.empName," _
               & "Employee.empAddress," _
               & "Employee.empTelNo," _
               & "Employee.empEmail," _
               & "Employee.empLoginID," _
               & "Profile.profName AS ProfileName, " _
               & "empIsActive as [Is Active] " _
               & " FROM Employee LEFT JOIN Profile ON Employee.profID=Profile.profID ORDER BY empName"

            grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' wp_ShowAll handles its own errors and resets the cursor itself, so this Catch only sees
    ''' failures outside that method.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Editing the name clears both its own error mark and the profile combo's mark, so a fresh
    ''' attempt starts without stale profile errors.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            errProvider.SetError(cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        errProvider.SetError(txtName, "")
    End Sub
    ''' <summary>
    ''' Same clearing pattern as the name box: the profile mark and this box's mark are both
    ''' removed.
    ''' </summary>
    Private Sub txtLogin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.TextChanged
        Try
            errProvider.SetError(cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        errProvider.SetError(txtLogin, "")
    End Sub

    ''' <summary>
    ''' Same clearing pattern again, for the password box.
    ''' </summary>
    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Try
            errProvider.SetError(cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        errProvider.SetError(txtPassword, "")
    End Sub

    Private Sub cboProfile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProfile.SelectedIndexChanged
        Try
            errProvider.SetError(cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub dtpLeavingDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            errProvider.SetError(dtpLeavingDate, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the team dialog modally with StaticID 0 and passes it odt_Team. ShowDialog blocks
    ''' until the dialog closes, and the dialog is disposed right after.
    ''' </summary>
    Private Sub btnAddTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Dim lf_AdhocTeam As New frmAdhocTeam
        Try
            lf_AdhocTeam.StaticID = 0
            lf_AdhocTeam.odt_TeamName = odt_Team
            lf_AdhocTeam.ShowDialog()
            lf_AdhocTeam.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is soft: rows stay in odt_Team and only get their IsDeleted flag set, so saving
    ''' logic can tell removed teams from kept ones.
    ''' </summary>
    Private Sub btnDeleteTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTeam.Click
        Try
            ' An empty grid has no CurrentRow, so this check stops the Cells lookup from failing.
            If grdAdhocTeam.RowCount = 0 Then
                MsgBox(" Please select a team to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Dim ll_TeamID As Long
            ' Rows.Find needs a primary key on odt_Team. If no row has this key, Find returns
            ' Nothing, and indexing it raises an error that the Catch reports.
            ll_TeamID = grdAdhocTeam.CurrentRow.Cells("AtStaticId").Value
            'Mark the Master 'isDeleted' as 'True'

            odt_Team.Rows.Find(ll_TeamID)("IsDeleted") = True
            'Mark all child records for this master as isDeleted = True'
            Dim oDataRows() As DataRow = odt_Team.Select("AtStaticId =" & ll_TeamID)
            ' The filter is built by concatenation, e.g. ID 7 gives "AtStaticId =7". Every row
            ' with that ID is flagged, including the one found above.
            For Each dr As DataRow In oDataRows
                dr("ISDeleted") = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same modal pattern as the team dialog, using frmAdhocEmployee and odt_Employee.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Dim lf_AdhocEmployee As New frmAdhocEmployee
        Try
            lf_AdhocEmployee.StaticID = 0
            lf_AdhocEmployee.odt_EmployeeName = odt_Employee
            lf_AdhocEmployee.ShowDialog()
            lf_AdhocEmployee.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete for the ad hoc employee list, with the same Find-then-Select marking steps as
    ''' the team delete.
    ''' </summary>
    Private Sub btnDeleteEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteEmployee.Click
        Try
            If grdAdhocEmployee.RowCount = 0 Then
                MsgBox(" Please select a employee to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Dim ll_EmployeeID As Long
            ll_EmployeeID = grdAdhocEmployee.CurrentRow.Cells("AtStaticId").Value
            'Mark the Master 'isDeleted' as 'True'

            odt_Employee.Rows.Find(ll_EmployeeID)("IsDeleted") = True
            'Mark all child records for this master as isDeleted = True'
            Dim oDataRows() As DataRow = odt_Employee.Select("AtStaticId =" & ll_EmployeeID)
            ' Flags every odt_Employee row that shares the selected AtStaticId.
            For Each dr As DataRow In oDataRows
                dr("ISDeleted") = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a single profile-rights window. If the shared reference is empty, a new MDI child of
    ''' ow_Main is created and shown; otherwise the existing one is focused.
    ''' </summary>
    Private Sub btnAddProfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddProfile.Click
        Try
            If IsNothing(ObjectForm.ObjFrmProfileRights) Then
                ObjectForm.ObjFrmProfileRights = New frmProfileRights
                ObjectForm.ObjFrmProfileRights.MdiParent = ow_Main
                ObjectForm.ObjFrmProfileRights.Show()
            Else
                ObjectForm.ObjFrmProfileRights.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the profile list, for example after profiles were changed in the rights window, and
    ''' binds profID as the value behind each shown name.
    ''' </summary>
    Private Sub btnProfileRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProfileRefresh.Click
        Try
            Dim ls_SQL As String = "SELECT profID,profName FROM Profile"
            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"
            If cboProfile.Items.Count > 0 Then
                ' Clearing the selection means no profile is preselected after a reload, so the
                ' user must pick one.
                cboProfile.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnAddLeaveReason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLeaveReason.Click

    End Sub

    ''' <summary>
    ''' Only runs when gl_ProfileID is not -1. Save availability then follows the Modify right that
    ''' the last wp_CheckRightsOnLoad pass saw.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    btnSave.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styling is by column position, so it must run after the grids are bound. A missing column
    ''' throws an index error, which the Catch reports.
    ''' </summary>
    Private Sub wp_AddtableStyles()
        Try
            grdEmployee.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdAdhocTeam.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            grdAdhocEmployee.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)

            ' grdEmployee shows Name (1), Login Name (5), Profile Name (6) and Is Active (7). It
            ' hides the ID (0) and the address, telephone and email columns (2 to 4), which stay
            ' in the data for search and editing.
            With grdEmployee
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 250
                .Columns(1).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Login Name"
                .Columns(5).Width = 250
                .Columns(5).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Profile Name"
                .Columns(6).Width = 250
                .Columns(6).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False

                .Columns(7).HeaderText = "Is Active"
                .Columns(7).Width = 100
                .Columns(7).Resizable = Windows.Forms.DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End With
            ' Both ad hoc grids show only column 4 as the visible, read-only name column and hide
            ' columns 0 to 3 and 5.
            With grdAdhocTeam
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Team Name"

                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Width = 220
                .Columns(4).ReadOnly = True

                .Columns(5).Visible = False
            End With

            With grdAdhocEmployee
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Employee Name"

                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Width = 220
                .Columns(4).ReadOnly = True

                .Columns(5).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Counts active employees and compares the count to a limit. When lg_Edition and
    ''' lg_LicenseType are both 1, the limit is 3: a count of 2 returns True and a count of 3
    ''' returns False. When only lg_LicenseType is 1, it always returns True. In every other case it
    ''' compares with og_License.NoOfUsers, e.g. 10 allowed with 10 active returns False.
    ''' </summary>
    Private Function wf_CanAddEmployee() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = "SELECT COUNT(*) FROM Employee WHERE empIsActive= " & ClsValueParser.BooleanValue(True)
            Dim ll_UserCount As Long = clsDataStore.Access.GetSingleValue(ls_SQL)
            If (lg_Edition = 1) And (lg_LicenseType = 1) Then
                If ll_UserCount >= 3 Then 'First check the license type and edition
                    Return False
                End If
            Else
                If lg_LicenseType = 1 Then
                    Return True
                Else
                    If ll_UserCount >= og_License.NoOfUsers Then 'All licensed users are in use
                        Return False
                    End If
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Only the exception path reaches this line; the calling wp_Save sets the arrow cursor
        ' once it finishes.
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Validates first, then treats wl_EmpID = 0 as a new employee, which must pass the licence
    ''' count, and any other value as an edit of an existing record.
    ''' </summary>
    Private Sub wp_Save()
        Me.Cursor = Cursors.WaitCursor
        Try

            If wf_Isvalid() = True Then
                If wl_EmpID = 0 Then
                    If wf_CanAddEmployee() = True Then
                        wp_Add()

                    Else
                        ' Repeats the edition and licence test from wf_CanAddEmployee to pick the
                        ' message that matches the limit that was hit.
                        If lg_Edition = 1 And lg_LicenseType = 1 Then
                            'You have exceeded the maximum users limit for SalesTracker Lite
                            Dim ls_msg As String = ""
                            ls_msg = "You have exceeded the maximum users limit for " & vbNewLine _
                            & "SalesTracker Lite (Free Edition)" & vbNewLine & vbNewLine _
                            & "If you wish to purchase additional users." & vbNewLine & _
                            "kindly contact Galbetia.example Or mail us at sales@galbetia.example"
                            MsgBox(ls_msg, MsgBoxStyle.Exclamation, "QuotationTracker")
                            Exit Sub

                        Else
                            Dim ls_Msg As Integer
                            ' In this case nothing is added, and flow continues to
                            ' wp_AddtableStyles below.
                            ls_Msg = MsgBox("You have exceeded the maximum user limit." & vbNewLine & " Kindly deactivate current employee.", MsgBoxStyle.Information, "QuotationTracker")
                        End If
                    End If
                Else
                    wp_Edit()
                End If
                ' Runs after an add, an edit or a refused add in the second case, so the grid
                ' layout is reapplied whenever the grids may have been rebound.
                wp_AddtableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds any SQL passed in straight to grdEmployee and clears the default selection, just as
    ''' the search does.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL As Object)
        Try
            Dim odt_Temp As DataTable
            odt_Temp = clsDataStore.Access.FillStatement(ls_SQL)
            grdEmployee.DataSource = odt_Temp
            grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when gl_ProfileID is not -1. The three rights flags passed to wf_CheckModuleRights
    ''' are read below and later by wp_CheckRightsOnGridClick.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_SQL As String
        Dim lb_Result As Boolean
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                wf_CheckModuleRights(2, bw_Add, bw_Modify, bw_Delete)

                ' Search and Sort need not be checked for rights
                ' NEW Button should be enabled or disabled based on the value of Add right 
                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False

                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                ' Save is decided by Add first and then adjusted here. If both rights are false it
                ' is disabled; if both are true it is enabled; mixed cases keep the Add result,
                ' e.g. Add true and Modify false leaves Save enabled.
                If bw_Modify = False And bw_Add = False Then
                    btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True _
                Then
                    btnSave.Enabled = True
                End If

                If bw_Delete = False Then

                    btnDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnDelete.Enabled = True
                End If


                ' A separate rights lookup reads prCanView for a fixed module and the current
                ' profile. The single value is converted to Boolean to enable or disable
                ' btnAddProfile.
                ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 24 & " AND profID = " & ObjectForm.gl_ProfileID
                lb_Result = clsDataStore.Access.GetSingleValue(ls_SQL)

                If lb_Result = True Then
                    btnAddProfile.Enabled = True
                Else
                    btnAddProfile.Enabled = False
                End If

                ' The designation add button mirrors the enabled state of the main window's
                ' mnuParameter menu tool.
                btnAddempDesignationCombo.Enabled = ow_Main.utmMenu.Tools.Item("mnuParameter").SharedProps.Enabled
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_fillCboDesignation()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Fills the designation combo with active child entries of one fixed parent ID, sorted
            ' by name, and leaves nothing selected.
            Dim ls_SQL As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & 20 & _
             "AND usrcIsActive =" & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            cboDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboDesignation.DisplayMember = "usrcName"
            cboDesignation.ValueMember = "usrcID"
            cboDesignation.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_fillCbo_Coordinator()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only active employees can be picked as coordinator. Clearing the selection means no
            ' coordinator is assigned until one is picked.
            Dim ls_SQL As String = "SELECT empID,empName FROM Employee  WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboCoordinator.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboCoordinator.DisplayMember = "empName"
            cboCoordinator.ValueMember = "empID"
            cboCoordinator.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs a caller-supplied count query and returns True when the count is above 0. After an
    ''' exception it shows the message and returns False, Boolean's default value.
    ''' </summary>
    Private Function wf_CheckLoginIdExist(ByVal SQL As String) As Boolean
        Try
            Dim ls_sql As String
            Dim ll_userCOunt As Integer
            ls_sql = SQL
            ll_userCOunt = clsDataStore.Access.GetSingleValue(ls_sql)
            If ll_userCOunt > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

End Class
