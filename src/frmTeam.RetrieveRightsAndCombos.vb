' Loads a selected team and its members, products and brands into the team form, and sets up that
' form's grids, combo boxes, search panel and colours. wp_Retrieve reads the team id from the
' current grdTeam row into wl_TeamID. It then fills the text boxes, check boxes and combo boxes,
' and refills the shared tables odt_TeamMembers, wo_TeamProducts and wo_TeamBrands. wp_DataTable
' must build the schema of odt_TeamMembers and bind it before rows are loaded into it, and
' wp_AddTableStyles indexes grid columns by position, so it only works once each grid has its data
' source. Rights checks enable or disable buttons from the bw_Add, bw_Modify and bw_Delete flags,
' which wp_CheckRightsOnLoad fills and wp_CheckRightsOnGridClick reuses.
Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Implementation"
    ''' <summary>
    ''' Every path resets the cursor to Arrow, including the error path. If no grid row is current,
    ''' reading CurrentRow fails, and the catch shows the message instead.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQL As String
        Dim ldt_Details As New DataTable
        Try
            Me.Cursor = Cursors.WaitCursor
            ' wl_TeamID is form-level state, and each query below filters by it.
            wl_TeamID = CLng(grdTeam.CurrentRow.Cells("tID").Value) 'id number of selected row

            ls_SQL = "SELECT tName,empID,tCreatedDate,tRemarks,tIsActive, tType_usrcID, tShowAllProduct, tShowAllBrand, " _
                     & " tReportName, tReportAddress, tReportContact, tReportTaxNo FROM Team " _
                     & " WHERE tID= " & wl_TeamID

            ' When no Team row matches, the whole block below is skipped, so the controls keep
            ' whatever the previous team left in them.
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Details)
            ' Set Textboxes
            If ldt_Details.Rows.Count > 0 Then
                txtTeamName.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tName")), "", ldt_Details.Rows(0)("tName"))
                ' A null owner becomes 0, which wp_SetCboOwnerAssignTo treats as "no owner".
                wp_SetCboOwnerAssignTo(IIf(IsDBNull(ldt_Details.Rows(0)("empID")), 0, ldt_Details.Rows(0)("empID")))
                dtpCreatedOn.Value = IIf(IsDBNull(ldt_Details.Rows(0)("tCreatedDate")), Today, ldt_Details.Rows(0)("tCreatedDate"))
                txtRemarks.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tRemarks")), "", ldt_Details.Rows(0)("tRemarks"))

                If lg_Edition = 5 Then
                    ' Shows characters used against the limit, e.g. 25 characters with MaxLength
                    ' 1000 gives "25/1000".
                    lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength

                End If

                wp_SetCboTeamType(IIf(IsDBNull(ldt_Details.Rows(0)("tType_usrcID")), 0, ldt_Details.Rows(0)("tType_usrcID")))

                ' Null is tested first because assigning DBNull to Checked would throw; a null
                ' flag shows as unchecked.
                If ldt_Details.Rows(0).IsNull("tIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = ldt_Details.Rows(0)("tIsActive")
                End If

                If ldt_Details.Rows(0).IsNull("tShowAllProduct") Then
                    chkShowAllProducts.CheckState = CheckState.Unchecked
                Else
                    chkShowAllProducts.Checked = ldt_Details.Rows(0)("tShowAllProduct")
                End If

                If ldt_Details.Rows(0).IsNull("tShowAllBrand") Then
                    chkShowAllBrands.CheckState = CheckState.Unchecked
                Else
                    chkShowAllBrands.Checked = ldt_Details.Rows(0)("tShowAllBrand")
                End If


                txtReportName.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tReportName")), "", ldt_Details.Rows(0)("tReportName"))
                txtReportAddress.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tReportAddress")), "", ldt_Details.Rows(0)("tReportAddress"))
                txtReportContact.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tReportContact")), "", ldt_Details.Rows(0)("tReportContact"))
                txtReportTaxNo.Text = IIf(IsDBNull(ldt_Details.Rows(0)("tReportTaxNo")), "", ldt_Details.Rows(0)("tReportTaxNo"))

                ' Only the action opposite to the current state is enabled, e.g. an active team
                ' can only be deactivated.
                If Me.chkIsActive.Checked = True Then
                    Me.tsmiTeamActivate.Enabled = False
                    Me.tsmiTeamDeactivate.Enabled = True
                Else
                    Me.tsmiTeamActivate.Enabled = True
                    Me.tsmiTeamDeactivate.Enabled = False
                End If


                'fill in odt_TeamMembers datatable
                ls_SQL = " SELECT TeamEmployee.tID,TeamEmployee.teID, "
                ' The literal 0 columns start each loaded member row with its deleted and dirty
                ' flags unset, matching the IsDeleted and IsDirty columns that wp_DataTable
                ' defines.
                ls_SQL = ls_SQL & " TeamEmployee.empID, Employee.empName, 0 As IsDeleted, 0 AS IsDirty"
                ls_SQL = ls_SQL & " FROM TeamEmployee"
                ls_SQL = ls_SQL & " LEFT JOIN Employee ON TeamEmployee.empID = Employee.empID "
                ls_SQL = ls_SQL & " WHERE tID = " & wl_TeamID
                ' Rows land in the shared odt_TeamMembers table that grdTeamMember is bound to
                ' through wp_FillTeamMember.
                clsDataStore.Access.FillStatement(ls_SQL, odt_TeamMembers)

                'fill in grdProducts datatable
                ls_SQL = "SELECT tp.tpID,tp.tID,tp.prodID, p.prodName, 0 As IsDeleted, 0 AS IsDirty FROM (TeamProducts tp LEFT JOIN Team ON tp.tID=Team.tID) LEFT JOIN Product p ON tp.prodID =p.prodID " _
                            & " WHERE tp.tID =" & wl_TeamID
                ' Clearing first stops the previous team's products from staying in the grid
                ' alongside the new ones.
                wo_TeamProducts.Clear()
                clsDataStore.Access.FillStatement(ls_SQL, wo_TeamProducts)
                grdProducts.DataSource = wo_TeamProducts

                'fill in grdBrands datatable
                ls_SQL = "SELECT tb.tbID,tb.tID,tb.bndID, b.bndName, 0 As IsDeleted, 0 AS IsDirty FROM (TeamBrands tb LEFT JOIN Team ON tb.tID=Team.tID) LEFT JOIN Brand b ON tb.bndID = b.bndID " _
                            & " WHERE tb.tID =" & wl_TeamID
                ' Cleared for the same reason as the products table.
                wo_TeamBrands.Clear()
                clsDataStore.Access.FillStatement(ls_SQL, wo_TeamBrands)
                grdBrands.DataSource = wo_TeamBrands

                'Clear Error Icons
                errProvider.SetError(txtTeamName, "")
                ' Removes error icons left by earlier validation of the name and owner fields.
                errProvider.SetError(cboOwner, "")

                If lg_Edition = 5 Then
                    ' The totals are refreshed only when lg_Edition is 5.
                    wp_TotalCount()
                End If


            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region


#Region "Controls"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Every column is addressed by index. grdTeam therefore depends on the column order of the
    ''' search query bound in wp_FillSearchData, and grdTeamMember on the order built in
    ''' wp_DataTable. Calling this before binding makes Columns(n) fail, and the catch reports it.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            grdTeam.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdTeamMember.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdTeam
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Team Name"
                .Columns(1).Width = 250
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Create On"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Owner Name"
                .Columns(4).Width = 250
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Is Active"
                .Columns(5).Width = 250
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ' In odt_TeamMembers order the columns are TMStaticId, tID, teID, empID, empName,
            ' IsDeleted and IsDirty, so only empName (index 4) stays visible.
            With grdTeamMember
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Employee Name"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Creates a fresh odt_TeamMembers, replacing any earlier table, so member edits held in the
    ''' old table are discarded.
    ''' </summary>
    Private Sub wp_DataTable()

        Try
            odt_TeamMembers = New DataTable
            With odt_TeamMembers
                .Columns.Add.ColumnName = "TMStaticId"
                .Columns("TMStaticId").DataType = GetType(Long)
                ' TMStaticId is a local key for rows in the grid: it auto-increments from 1 and is
                ' the primary key, separate from the database ids tID and teID.
                .PrimaryKey = New DataColumn() {.Columns("TMStaticId")}
                .Columns("TMStaticId").AutoIncrement = True
                .Columns("TMStaticId").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "tID"
                .Columns("tID").DataType = GetType(Long)
                .Columns("tID").DefaultValue = 0

                .Columns.Add.ColumnName = "teID"
                .Columns("teID").DataType = GetType(Long)
                .Columns("teID").DefaultValue = 0

                .Columns.Add.ColumnName = "empID"
                .Columns("empID").DataType = GetType(Long)
                .Columns("empID").DefaultValue = 0

                .Columns.Add.ColumnName = "empName"
                .Columns("empName").DataType = GetType(String)
                .Columns("empName").DefaultValue = ""

                .Columns.Add.ColumnName = "IsDeleted"
                .Columns("IsDeleted").DataType = GetType(Boolean)
                .Columns("IsDeleted").DefaultValue = False

                .Columns.Add.ColumnName = "IsDirty"
                .Columns("IsDirty").DataType = GetType(Boolean)
                .Columns("IsDirty").DefaultValue = False
            End With

            ' Binds the new table to the member grid straight away.
            wp_FillTeamMember()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_FillTeamMember()

        Try
            ' A DataTable bound to a grid is shown through its DefaultView, so rows with IsDeleted
            ' set to True stay in the table but drop out of the grid.
            odt_TeamMembers.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdTeamMember.DataSource = odt_TeamMembers
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The parameter has no declared type, so it arrives as Object and is passed on to
    ''' FillStatement as given.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)

        Try
            Dim ldt_Grid As DataTable
            ldt_Grid = clsDataStore.Access.FillStatement(ls_SQL)
            grdTeam.DataSource = ldt_Grid
            ' Clears the selection the binding creates, so no team looks selected until the user
            ' clicks one.
            grdTeam.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Dim lb_Value As Boolean
        Dim ls_Parameter As String
        Try
            ' A profile id of -1 skips every rights check, and the buttons keep their designer
            ' state.
            If Not ObjectForm.gl_ProfileID = -1 Then
                wf_CheckModuleRights(3, bw_Add, bw_Modify, bw_Delete)

                ' Without add rights, both New and Save are disabled; with add rights, both are
                ' enabled.
                If Not bw_Add Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                ' Save stays disabled only when both rights are missing, and is enabled when both
                ' are present. In mixed cases the result of the add check above stands: modify
                ' without add leaves Save disabled, and add without modify leaves it enabled.
                If Not bw_Modify And Not bw_Add Then
                    btnSave.Enabled = False
                ElseIf bw_Modify And bw_Add Then
                    btnSave.Enabled = True
                End If

                If Not bw_Delete Then
                    btnDelete.Enabled = False
                ElseIf bw_Delete Then
                    btnDelete.Enabled = True
                End If

                ' btnAddEmployee follows the prCanView value of the ProfileRights row for modID 2
                ' and the current profile, not the flags loaded above.
                ls_Parameter = "SELECT prCanView FROM ProfileRights WHERE modID = " & 2 & " AND profID = " & ObjectForm.gl_ProfileID
                lb_Value = clsDataStore.Access.GetSingleValue(ls_Parameter)
                If lb_Value = True Then
                    btnAddEmployee.Enabled = True
                Else
                    btnAddEmployee.Enabled = False
                End If

                ' Mirrors the enabled state of the main window's mnuParameter menu tool.
                btnAddType.Enabled = ow_Main.utmMenu.Tools.Item("mnuParameter").SharedProps.Enabled
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' After a grid row is clicked, Save depends on modify rights alone and overrides what
    ''' wp_CheckRightsOnLoad set.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then

                If bw_Modify Then
                    btnSave.Enabled = True
                ElseIf Not bw_Modify Then
                    btnSave.Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Only lg_Edition 5 sets a 1000-character limit; other editions keep the MaxLength the box
    ''' already has. The counter label is refreshed in every case.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case Is = 5
                    txtRemarks.MaxLength = 1000
            End Select

            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The outer range only admits values 1 to 5. Value 2 passes it but matches no inner
            ' case, so that edition changes nothing.
            Select Case lg_Edition
                Case 1 To 5
                    Select Case lg_Edition
                        Case Is = 1
                            Me.chkIsActive.Visible = False
                            Me.lblOwnerName.Visible = False
                            Me.cboSOwnerName.Visible = False
                            Me.lblScreatedon.Visible = False
                            Me.dtpSCreatedOn.Visible = False
                            Me.btnSearch.Location = New Point(138, 50)
                            Me.btnSearchAll.Location = New Point(220, 50)

                            ' Height is assigned while the box is expanded, and then it is
                            ' collapsed again, so the form opens with the search box closed.
                            Me.SearchBox.Expanded = True
                            Me.SearchBox.Height = 113
                            Me.SearchBox.Expanded = False

                        Case Is = 3
                            Me.lblScreatedon.Visible = False
                            Me.dtpSCreatedOn.Visible = False

                        Case Is = 4
                            Me.lblScreatedon.Visible = False
                            Me.dtpSCreatedOn.Visible = False

                            ' The search buttons move up to fill the space left by the hidden
                            ' created-on controls.
                            Me.btnSearch.Location = New Point(138, 82)
                            Me.btnSearchAll.Location = New Point(220, 82)

                            Me.SearchBox.Expanded = True
                            Me.SearchBox.Height = 150
                            Me.SearchBox.Expanded = False

                        Case Is = 5
                            Me.lblScreatedon.Visible = False
                            Me.dtpSCreatedOn.Visible = False
                            ' Edition 5 keeps the active check box visible but read-only, unlike
                            ' edition 1, which hides it.
                            Me.chkIsActive.Enabled = False
                            Me.lblOwnerName.Visible = False
                            Me.cboSOwnerName.Visible = False
                    End Select
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_SearchText As New DataTable
        Dim ldr_SearchText As DataRow

        Try
            ' No DataType is set, so both columns hold strings, and the IDs are stored as "0" and
            ' "1".
            ldt_SearchText.Columns.Add.ColumnName = "ID"
            ldt_SearchText.Columns.Add.ColumnName = "SearchByText"

            ldr_SearchText = ldt_SearchText.NewRow
            ldr_SearchText("ID") = 0
            ldr_SearchText("SearchByText") = "(none)"
            ldt_SearchText.Rows.Add(ldr_SearchText)
            ldr_SearchText = Nothing

            ldr_SearchText = ldt_SearchText.NewRow
            ldr_SearchText("ID") = 1
            ldr_SearchText("SearchByText") = "Notes"
            ldt_SearchText.Rows.Add(ldr_SearchText)
            ldr_SearchText = Nothing

            ' ToTable copies the rows in sorted order; "(none)" sorts before "Notes" because "("
            ' comes before "N".
            ldt_SearchText.DefaultView.Sort = "SearchByText ASC"
            ldt_SearchText = ldt_SearchText.DefaultView.ToTable
            cboSearchText.DataSource = ldt_SearchText
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' Leaves nothing selected, so no search text type is chosen at start.
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' A TypeID of 0 clears the selection. An id missing from the bound list is looked up in
    ''' usrChild and appended, so the saved type can still be shown.
    ''' </summary>
    Private Sub wp_SetCboTeamType(ByVal TypeID As Long)
        Me.Cursor = Cursors.WaitCursor

        Try
            If TypeID = 0 Then
                cboType.SelectedValue = -1
            Else
                cboType.SelectedValue = TypeID
                ' SelectedIndex stays -1 when the bound table has no row with that usrcID.
                If cboType.SelectedIndex = -1 Then
                    Dim dt_UserChild As DataTable
                    Dim dr_UserChild As DataRow
                    Dim ls_ChildName As String
                    Dim ls_SQL As String

                    dt_UserChild = CType(cboType.DataSource, DataTable)
                    dr_UserChild = dt_UserChild.NewRow
                    ls_SQL = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeID
                    ls_ChildName = clsDataStore.Access.GetSingleValue(ls_SQL)
                    dr_UserChild("usrcID") = TypeID
                    dr_UserChild("usrcName") = ls_ChildName
                    ' The row is added to the table the combo is bound to, so the combo can then
                    ' find it.
                    dt_UserChild.Rows.Add(dr_UserChild)

                    Me.cboType.SelectedValue = TypeID
                    ' Records that the bound type list now holds a row added here.
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like wp_SetCboTeamType, except that 0 selects value 0 rather than -1 and the name
    ''' comes from Employee.
    ''' </summary>
    Private Sub wp_SetCboOwnerAssignTo(ByVal EmployeeID As Long)
        Me.Cursor = Cursors.WaitCursor

        Try
            If EmployeeID = 0 Then
                Me.cboOwner.SelectedValue = 0
            Else
                Me.cboOwner.SelectedValue = EmployeeID
                If Me.cboOwner.SelectedIndex = -1 Then
                    Dim dt_Employee As DataTable
                    Dim dr_Employee As DataRow
                    Dim ls_EmployeeName As String
                    Dim ls_SQL As String

                    dt_Employee = CType(cboOwner.DataSource, DataTable)
                    dr_Employee = dt_Employee.NewRow
                    ls_SQL = "SELECT empName FROM Employee WHERE empID=" & EmployeeID
                    ls_EmployeeName = clsDataStore.Access.GetSingleValue(ls_SQL)
                    dr_Employee("empID") = EmployeeID
                    dr_Employee("empName") = ls_EmployeeName
                    dt_Employee.Rows.Add(dr_Employee)

                    Me.cboOwner.SelectedValue = EmployeeID
                    ' Records that the owner list now holds an employee added here.
                    wb_Reload_AssignEmp = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The search box header and content areas shade from gc_BackColor to white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor

            With SearchBox
                .HeaderCollapsedAppearance.BackColor = gc_BackColor
                .HeaderCollapsedAppearance.BackColor2 = Color.White
                .HeaderExpandedAppearance.BackColor = gc_BackColor
                .HeaderExpandedAppearance.BackColor2 = Color.White
                .ContentAreaAppearance.BackColor = gc_BackColor
                .ContentAreaAppearance.BackColor2 = Color.White
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region


#Region "Event Handlers"
    ''' <summary>
    ''' Reapplies the form title each time the client area changes size.
    ''' </summary>
    Private Sub frmTeam_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Team")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region
End Class
