' Drives the team maintenance window: Load runs a fixed chain of setup calls, grid clicks load a
' team into the editor, and Save picks add or edit by whether wl_TeamID is zero. Keyboard
' shortcuts and toolbar buttons both call the same wp_ procedures, and each shortcut runs only
' when its button is enabled and visible, so rights applied to the buttons also limit the keys.
' The search panel builds SQL through ClsConditionBuilder from the name box, a text-field picker
' and a combo-field picker, then hands it to wp_FillSearchData. Team deletion first asks
' clsDataStore to check four tables for references, while member deletion only flags rows in
' odt_TeamMembers.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart

Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Form Event"

    ''' <summary>
    ''' Handles Escape (key value 27) with a confirmation and Ctrl shortcuts that mirror the
    ''' toolbar; MsgBox returns 6 for Yes, and only then is the window closed.
    ''' </summary>
    Private Sub frmTeam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = 27 Then
                Dim ll_response As Long
                ll_response = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_response = 6 Then
                    wp_Close()
                End If
            End If
            ' e.KeyData carries the modifier bits, so each Case combines Keys.Control with the
            ' key; Ctrl+A with Shift held would not match any case.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then
                            wp_Save()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If
                    ' Both the keypad plus and the main-keyboard plus open the add menu of
                    ' whichever tab is selected, anchored 10 px right and 15 px down inside that
                    ' tab's menu button.
                    Case Keys.Control Or Keys.Add, Keys.Control Or Keys.Oemplus
                        Dim ls_key As String
                        ls_key = utcTeam.SelectedTab.Key
                        If ls_key = "TeamMember" Then
                            If btnmnuTeam.Enabled And btnmnuTeam.Visible Then
                                cmsTeamMember.Show(btnmnuTeam, 10, 15)
                            End If
                        ElseIf ls_key = "TeamProducts" Then
                            If btnMnuProducts.Enabled And btnMnuProducts.Visible Then
                                cmsTeamProducts.Show(btnMnuProducts, 10, 15)
                            End If
                        ElseIf ls_key = "TeamBrands" Then
                            If btnMnuBrand.Enabled And btnMnuBrand.Visible Then
                                cmsTeamBrands.Show(btnMnuBrand, 10, 15)
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Setup order matters: rights are applied before data is filled, and table formats are defined
    ''' before their styles are added. One Try covers every step, so the first exception skips all
    ''' later steps, is shown in a message box, and Finally still restores the cursor.
    ''' </summary>
    Private Sub frmTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            ' Grid and tab control are given the same fixed width.
            grdTeam.Width = 958
            utcTeam.Width = 958
            wp_CheckRightsOnLoad()
            wp_Fill()
            
            wp_FillCombo_TeamType()
            wp_TableFormatProduct()
            wp_AddTableStyleProduct()
            wp_TableFormatBrand()
            wp_AddTableStyleBrand()
            wp_DataTable()
            wp_AddTableStyles()
            wp_SetControlEdition()
            wp_SetRemarkLength()
            wp_FillSearch_Text()
            wp_FillSearch_Combo()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region

#Region "PRIVATE SUB"

    ''' <summary>
    ''' Writes the member count into the TeamMember tab caption; with 3 grid rows the tab reads
    ''' "Employee (3)".
    ''' </summary>
    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            utcTeam.Tabs("TeamMember").Text = "Employee (" & grdTeamMember.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the in-memory source for the search-field picker. The columns are added without a
    ''' type, so they default to String and IDs are stored as "0", "1" and "2"; wp_Search compares
    ''' them late-bound against 1 and 2.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim odt_DataSource As New DataTable
        Dim odr_NewRow As DataRow
        Try
            odt_DataSource.Columns.Add().ColumnName = "ID"
            odt_DataSource.Columns.Add().ColumnName = "SearchByCombo"

            odr_NewRow = odt_DataSource.NewRow
            odr_NewRow.Item("ID") = 0
            odr_NewRow.Item("SearchByCombo") = "(none)"
            odt_DataSource.Rows.Add(odr_NewRow)
            odr_NewRow = Nothing

            odr_NewRow = odt_DataSource.NewRow
            odr_NewRow.Item("ID") = 1
            odr_NewRow.Item("SearchByCombo") = "Type"
            odt_DataSource.Rows.Add(odr_NewRow)
            odr_NewRow = Nothing

            odr_NewRow = odt_DataSource.NewRow
            odr_NewRow.Item("ID") = 2
            odr_NewRow.Item("SearchByCombo") = "Owner Name"
            odt_DataSource.Rows.Add(odr_NewRow)
            odr_NewRow = Nothing

            ' Sorting the default view and calling ToTable copies the rows in display-text order,
            ' so list position no longer matches ID; code must read SelectedValue, not
            ' SelectedIndex.
            odt_DataSource.DefaultView.Sort = "SearchByCombo ASC"
            odt_DataSource = odt_DataSource.DefaultView.ToTable()

            cboSearchCombo.DataSource = odt_DataSource
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' Index -1 leaves the picker empty until the user chooses a field.
            cboSearchCombo.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the team type list with active usrChild rows under parent 19, ordered by name; the
    ''' boolean literal is produced by ClsValueParser so the SQL matches the store's format.
    ''' </summary>
    Private Sub wp_FillCombo_TeamType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQLstring As String
            ls_SQLstring = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 19 _
                            & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                            & "  ORDER BY usrcName"
            cboType.DataSource = clsDataStore.Access.FillStatement(ls_SQLstring)
            cboType.ValueMember = "usrcID"
            cboType.DisplayMember = "usrcName"
            cboType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Control Action - Toolbar Imagebutton"

    ''' <summary>
    ''' Opens the member editor modally with StaticID 0 and this form's odt_TeamMembers table;
    ''' Finally disposes it because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Objfrm_TeamMember As New FrmTeamMember
        Try
            Objfrm_TeamMember.StaticID = 0
            Objfrm_TeamMember.odt_TeamMembers = odt_TeamMembers
            Objfrm_TeamMember.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Objfrm_TeamMember.Dispose()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the selected member as deleted instead of removing it, so the row stays in
    ''' odt_TeamMembers and the flag is handled later. An empty grid stops here with a warning.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            If grdTeamMember.RowCount = 0 Then
                MsgBox(" Please Select A Team To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim lrow_IsDeleted As DataRow
            Dim lrows_IsDeleted() As DataRow
            Dim ls_ItemID As Long = grdTeamMember.CurrentRow.Cells("TMStaticId").Value

            ' Rows.Find needs a primary key on odt_TeamMembers; if no row matches, Find returns
            ' Nothing and the resulting exception is shown by the Catch below.
            odt_TeamMembers.Rows.Find(ls_ItemID).Item("IsDeleted") = True

            ' Flags every row sharing the same TMStaticId, not just the one found by key; for ID
            ' 12 the filter is "TMStaticId =12". DataTable column names ignore case, so
            ' "ISDeleted" reaches the same column.
            lrows_IsDeleted = odt_TeamMembers.Select("TMStaticId =" & ls_ItemID)
            For Each lrow_IsDeleted In lrows_IsDeleted
                lrow_IsDeleted("ISDeleted") = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Validation failure stops the save with nothing written. A zero wl_TeamID means the editor
    ''' holds a new team, so it is added; otherwise the loaded team is updated. Rights are reapplied
    ''' afterwards because the toolbar state depends on whether a team is loaded.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() = False Then
                Exit Sub
            End If

            txtRemarks.Focus()

            If wl_TeamID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the editor for a new team, returns to the first tab and reapplies rights; the member
    ''' count caption is refreshed only for edition 5.
    ''' </summary>
    Private Sub wp_New()
        Try
            wp_Clear()
            utcTeam.Tabs(0).Selected = True
            wp_CheckRightsOnLoad()
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded team only after confirmation and only when clsDataStore reports the four
    ''' COUNT queries allow it. With no team loaded (wl_TeamID 0) the grid is flagged through
    ''' errProvider instead.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim collSQLString As New Collection
        Try
            If wl_TeamID > 0 Then
                If MessageBox.Show("Do you wish to delete selected Team ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Each query counts rows referencing this team in one table; for team 7 the
                    ' first reads "SELECT COUNT(1) FROM AdhocTeam WHERE tID=7".
                    collSQLString.Add("SELECT COUNT(1) FROM AdhocTeam WHERE tID=" & wl_TeamID)
                    collSQLString.Add("SELECT COUNT(1) FROM Enquiry WHERE tID=" & wl_TeamID)
                    collSQLString.Add("SELECT COUNT(1) FROM QuotationHeader WHERE tID=" & wl_TeamID)
                    collSQLString.Add("SELECT COUNT(1) FROM Customer WHERE tID=" & wl_TeamID)

                    If clsDataStore.Access.CanDeleteStatements(collSQLString) = True Then
                        wp_Delete()
                    Else
                        ' The wording of the refusal depends on the edition; neither path deletes
                        ' anything.
                        If lg_Edition = 5 Then
                            MsgBox("Could not delete Team" & vbNewLine & " The Selected Team is used in one or more of the following modules:" & vbNewLine _
                                      & " - Quotation " & vbNewLine _
                                      & " - Team Employee " & vbNewLine _
                                      & " - Adhoc Team" & vbNewLine _
                                      & " - Cutsomer ", MsgBoxStyle.Critical, "QuotationTracker")
                        Else
                            MsgBox("Could not delete Team" & vbNewLine & " The Selected Team is used in Team Employee", MsgBoxStyle.Critical, "QuotationTracker")
                        End If
                    End If
                End If
            Else
                MsgBox("Please select the team to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTeam, "Please select the team to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Control Action - Others"

    ''' <summary>
    ''' Clicking any cell loads that team: rights for a selected record first, then the editor is
    ''' cleared, then the team is retrieved. An empty grid does nothing.
    ''' </summary>
    Private Sub grdTeam_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTeam.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not grdTeam.Rows.Count = 0 Then
                wp_CheckRightsOnGridClick()
                wp_Clear()
                wp_Retrieve()
                txtTeamName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets the loaded team ID and releases the shared ObjectForm reference to this window as it
    ''' closes.
    ''' </summary>
    Private Sub frmTeam_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_TeamID = 0
            ObjectForm.ObjFrmTeam = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Starts from a LEFT JOIN so teams with no owner still appear, then adds one condition per
    ''' filled search input. HasSpecialChr rejects the listed characters; Exit Sub inside Try still
    ''' runs Finally, so the cursor is restored.
    ''' </summary>
    Private Sub wp_Search()
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_SqlQuery As String
        Try
            Me.Cursor = Cursors.WaitCursor

            ls_SqlQuery = "SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate,Employee.empName, Team.tIsActive FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID"
            lo_ConditionBuilder.BaseQuery = ls_SqlQuery
            If txtSName.Text <> "" Then
                If HasSpecialChr(txtSName.Text) = True Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSName, "")
                    ' Single quotes are doubled before the value goes into the SQL text; typing
                    ' "ab" adds a contains condition on tName for "ab".
                    lo_ConditionBuilder.Add("tName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSName, "")
            End If
            If txtSearchValue.Text <> "" Then
                Dim lv_SearchcboValue As Object
                If HasSpecialChr(txtSearchValue.Text) = True Then
                    errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchValue, "")
                    ' The free-text field picker is cboSearchText; only its value 1 (Remarks) adds
                    ' a condition, any other value ignores the text.
                    lv_SearchcboValue = cboSearchText.SelectedValue
                    If lv_SearchcboValue = 1 Then 'Remarks
                        lo_ConditionBuilder.Add("Team.tRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End If
                End If
            End If
            ' The guard tests cboSearchValue, but the field choice comes from cboSearchCombo: 1
            ' filters on team type, 2 on owner, and "(none)" (0) adds nothing.
            If Not IsNothing(cboSearchValue.SelectedValue) Then
                Dim lv_SearchcboValue As Object
                lv_SearchcboValue = cboSearchCombo.SelectedValue
                If lv_SearchcboValue = 1 Then 'Type
                    lo_ConditionBuilder.Add("Team.tType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                ElseIf lv_SearchcboValue = 2 Then 'Owner Name
                    lo_ConditionBuilder.Add("Team.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                End If
            End If
            ' ORDER BY is appended after GetQuery so it follows any WHERE clause the builder
            ' produced.
            ls_SqlQuery = lo_ConditionBuilder.GetQuery
            ls_SqlQuery += " order by Team.tName"

            wp_FillSearchData(ls_SqlQuery)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_SqlQuery = Nothing
            lo_ConditionBuilder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Lists every team with the same columns as wp_Search but no conditions; ClearSelection leaves
    ''' no row highlighted, so nothing appears loaded until a cell is clicked.
    ''' </summary>
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ls_sqlString As String
            ls_sqlString = " SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate,Employee.empName, Team.tIsActive FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID order by team.tname "
            grdTeam.DataSource = clsDataStore.Access.FillStatement(ls_sqlString)
            grdTeam.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clears the error marker on the name box as soon as the user edits it.
    ''' </summary>
    Private Sub txtTeamName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTeamName.TextChanged
        Try
            errProvider.SetError(txtTeamName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the owner error marker when a different owner is chosen.
    ''' </summary>
    Private Sub cboOwner_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOwner.SelectedIndexChanged
        Try
            errProvider.SetError(cboOwner, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps one employee window: a new one is created as an MDI child of ow_Main only when
    ''' ObjectForm holds none; otherwise the existing one is focused.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = ow_Main
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads active employees into the owner list, ordered by name, so employees added in the
    ''' other window become selectable. The list ends with no owner selected.
    ''' </summary>
    Private Sub btnEmployeeRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployeeRefresh.Click
        Try
            Dim ls_SQL As String

            ls_SQL = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboOwner.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboOwner.DisplayMember = "empName"
            cboOwner.ValueMember = "empID"
            If cboOwner.Items.Count > 0 Then
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The custom renderers are set after InitializeComponent because the toolbar and the three
    ''' context menus exist only after that call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer
        cmsTeamMember.Renderer = New ClsToolbarRenderer
        cmsTeamBrands.Renderer = New ClsToolbarRenderer
        cmsTeamProducts.Renderer = New ClsToolbarRenderer
    End Sub
#End Region

#Region "Search Box"

    ''' <summary>
    ''' Holds where the left mouse button was pressed, relative to the search panel.
    ''' </summary>
    Dim ll_mloc As New Point

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the search panel. On show it is placed 600 px left of the toolbar's right edge and
    ''' 10 px below its top, so with Right 1000 and Top 0 it sits at (400, 10), and focus goes to
    ''' the name box; on hide focus returns to the team name.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If Not CBool(SearchBox.Visible) Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSName.Focus()
            Else
                SearchBox.Visible = False
                txtTeamName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Only left-button presses update the stored point; other buttons leave the previous value.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Public reload flags start False.
    ''' </summary>
    Public wb_Reload_AssignEmp As Boolean = False
    Public wb_Reload_Type As Boolean = False
    ''' <summary>
    ''' Tables for team products and brands start empty.
    ''' </summary>
    Dim wo_TeamProducts As New DataTable
    Dim wo_TeamBrands As New DataTable

End Class
