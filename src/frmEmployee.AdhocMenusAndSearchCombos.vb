' Event handlers for the employee form that deactivate an employee and transfer their data, drive
' the search controls, refresh or add lookup lists, and manage the ad-hoc team and employee grids.
' The deactivate menu item checks the license type first and then hands the selected employee to a
' modal dialog. The search combos switch their value inputs on or off and load profile or employee
' lists on demand. The ad-hoc grids share the form's odt_Team and odt_Employee tables with the add
' dialogs, and deleting from them only sets an IsDeleted flag on rows. Most handlers show a wait
' cursor, report any exception in a message box and then restore the arrow cursor.
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Deactivate User(Transfer Data)"

    '''<summary>
    'Name            : wp_Deactivate_Transfer
    'Arguments       :  NIL
    'Return Type     :  NIL
    'Functionality   : Deactivating one user transfer all data.
    '''</summary>
    '''<remarks></remarks>
    Private Sub wp_Deactivate_Transfer()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A zero wl_EmpID counts as no employee selected, so the user gets a message and an
            ' error marker on the employee grid instead of the dialog.
            If wl_EmpID = 0 Then
                MsgBox("Please Select the Employee to Deactivate user(Transfer Data)", MsgBoxStyle.Information, "QuotationTracker")
                errProvider.SetError(grdEmployee, "Please Select Employee to Deactivate user(Transfer Data)")
            Else
                ' A new dialog is created on every call and stored in the form-level field. The ID
                ' and the name from txtName are set before ShowDialog, which blocks until the
                ' dialog closes.
                objfrmDeactivateEmployee = New FrmDeactivateEmployee
                objfrmDeactivateEmployee.EmployeeID = wl_EmpID
                objfrmDeactivateEmployee.EmployeeName = txtName.Text
                objfrmDeactivateEmployee.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so it is restored both on success and after an
        ' exception that was caught and reported.
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiDeactivateUsersTransferData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeactivateUsersTransferData.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A license type of 1 only shows the not-available message. Any other value goes on to
            ' the employee check in wp_Deactivate_Transfer.
            If lg_LicenseType = 1 Then
                MsgBox("This options is not available in Trail.", MsgBoxStyle.Critical, "QuotationTracker")
            Else
                wp_Deactivate_Transfer()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A selected value of 0 disables the free-text box, greys it and clears its text, so
            ' an old value cannot linger. Any other value, for example 3, enables it with a white
            ' background.
            Select Case cboSearchText.SelectedValue
                Case 0
                    txtSearchValue.Enabled = False
                    txtSearchValue.BackColor = Color.WhiteSmoke
                    txtSearchValue.Text = ""
                Case Else
                    txtSearchValue.Enabled = True
                    txtSearchValue.BackColor = Color.White

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The first Select only enables or disables the value combo, and 0 also clears its
            ' selection. The second Select reloads the list: 1 loads profiles and 2 loads
            ' employees. Other non-zero values enable the combo but keep whatever list it already
            ' holds.
            Select Case cboSearchCombo.SelectedValue
                Case 0
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select

            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_Profile()
                Case 2
                    wp_Fill_Combo_Employee()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Profile()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Try

            ' The edition decides which profile IDs are hidden. Editions 1 to 3 exclude 14 and 15,
            ' editions 4 and 7 exclude 14 and 16, and edition 5 lists every profile.
            Select Case lg_Edition
                Case 1, 2, 3
                    ls_sql = "SELECT profID,profName FROM Profile WHERE ProfID NOT IN(14,15)"
                Case 4, 7
                    ls_sql = "SELECT profID,profName FROM Profile  WHERE profID NOT IN(14,16) "
                Case 5
                    ls_sql = "SELECT profID,profName FROM Profile"

            End Select

            ' The query result becomes the combo's data source. The combo shows profName as its
            ' text and returns profID as SelectedValue.
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.DisplayMember = "profName"
            cboSearchValue.ValueMember = "profID"
            ' Binding usually selects the first item, so the index is reset to -1. This leaves the
            ' combo blank until the user picks a profile.
            If cboSearchValue.Items.Count > 0 Then
                cboSearchValue.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshEmpDesignationCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmpDesignationCombo.Click
        Try
            ' The designation list is reloaded and focus moves to it, so a designation added in
            ' another window can be chosen right away.
            wp_fillCboDesignation()
            cboDesignation.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnAddempDesignationCombo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddempDesignationCombo.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only one parameter window is kept in ObjFrmParameter. If it already exists, it is
            ' just brought to focus rather than opened a second time.
            If IsNothing(ObjFrmParameter) Then
                ObjFrmParameter = New frmParameter

                ' The window opens as a non-modal MDI child of ow_Main. After Show, its type combo
                ' is preset to the designation type and the cursor is placed in the name box.
                ObjFrmParameter.MdiParent = ow_Main
                ObjFrmParameter.Show()
                ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Designation
                ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjFrmParameter.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshCoordinator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCoordinator.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_fillCbo_Coordinator()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '''<summary>
    'Name            : btnSearchClose_Click
    'Arguments       : sender
    '                  e
    'Return Type     : Nil
    'Functionality   : Close Btn in Searchbox
    '''</summary>
    '''<remarks></remarks>
    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The search box is only hidden, not disposed, so its controls keep their contents
            ' while hidden.
            SearchBox.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '''<summary>
    ' 'Name            : btnSearchClose_MouseHover
    'Arguments       : sender
    '                  e
    'Return Type     : Nil
    'Functionality   :Forecolor is changed in search close btn during Mousehover
    '''</summary>
    '''<remarks></remarks>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This colour pairs with the MouseLeave handler, which sets it back to black.
            btnSearchClose.ForeColor = Color.Firebrick

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '''<summary>
    ' 'Name            : btnSearchClose_MouseLeave
    'Arguments       : sender
    '                  e
    'Return Type     : Nil
    'Functionality   : Forecolor is changed in search close btn during Mouseleave
    '''</summary>
    '''<remarks></remarks>
    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdAdhocTeam_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAdhocTeam.MouseDown
        Dim cntCLick As Point = New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only the right button opens the menu. e.X and e.Y are relative to the grid, so the
            ' menu appears exactly where the grid was clicked.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                cntCLick.X = e.X
                cntCLick.Y = e.Y
                cmsAdhocTeam.Show(grdAdhocTeam, cntCLick)
                cntCLick = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdAdhocEmployee_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAdhocEmployee.MouseDown
        Dim cntCLick As Point = New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This is the same right-click handling as the team grid, but it opens the ad-hoc
            ' employee menu.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                cntCLick.X = e.X
                cntCLick.Y = e.Y
                cmsAdhocEmployee.Show(grdAdhocEmployee, cntCLick)
                cntCLick = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnmnuAdhocTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuAdhocTeam.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The menu opens 10 pixels right and 15 pixels down from the button's top-left corner.
            cmsAdhocTeam.Show(btnmnuAdhocTeam, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnmnuAdhocEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuAdhocEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            cmsAdhocEmployee.Show(btnmnuAdhocEmployee, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdd.Click
        ' A new dialog is created on each click, and Finally disposes it even when showing it
        ' fails.
        Dim lObjfrmAdhocTeam As New frmAdhocTeam
        Try
            lObjfrmAdhocTeam.StaticID = 0
            ' A StaticID of 0 is passed in. The form's own team table is passed as well, and since
            ' a DataTable is a reference type, the dialog works on the same table object the grid
            ' uses.
            lObjfrmAdhocTeam.odt_TeamName = Me.odt_Team
            lObjfrmAdhocTeam.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lObjfrmAdhocTeam.Dispose()
        End Try
    End Sub

    Private Sub tsmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelete.Click
        Dim ll_staticID As Long
        Dim ldr_exsiting As DataRow
        Dim dr_sender() As DataRow
        Try
            ' An empty grid has no current row, so the handler leaves early with a message.
            If Me.grdAdhocTeam.RowCount = 0 Then
                MsgBox(" Please select a team to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' The static ID is read from the current row's AtStaticId cell. Rows.Find needs a
            ' primary key on odt_Team. If the key is not found, the row access fails and the error
            ' ends up in the message box.
            ll_staticID = CType(grdAdhocTeam.CurrentRow.Cells("AtStaticId").Value, Long)
            odt_Team.Rows.Find(ll_staticID).Item("IsDeleted") = True
            ' All rows that share the static ID are flagged too. For example, ID 7 gives the
            ' filter "AtStaticId =7". The rows stay in the table and only their IsDeleted value
            ' changes.
            dr_sender = odt_Team.Select("AtStaticId =" & ll_staticID)
            For Each ldr_exsiting In dr_sender
                ldr_exsiting.Item("ISDeleted") = True
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiAdhocEmpAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAdhocEmpAdd.Click
        ' This mirrors the team add: a new dialog with StaticID 0, sharing odt_Employee, and
        ' disposed in Finally.
        Dim lObjfrmAdhocEmp As New frmAdhocEmployee
        Try
            lObjfrmAdhocEmp.StaticID = 0
            lObjfrmAdhocEmp.odt_EmployeeName = Me.odt_Employee
            lObjfrmAdhocEmp.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lObjfrmAdhocEmp.Dispose()
        End Try
    End Sub

    Private Sub tsmiAdhocEmpDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAdhocEmpDelete.Click
        Dim ll_staticID As Long
        Dim ldr_exsiting As DataRow
        Dim dr_sender() As DataRow
        Try
            ' This is the same soft delete as for teams, applied to odt_Employee and the ad-hoc
            ' employee grid.
            If Me.grdAdhocEmployee.RowCount = 0 Then
                MsgBox(" Please select a employee to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ll_staticID = CType(grdAdhocEmployee.CurrentRow.Cells("AtStaticId").Value, Long)
            odt_Employee.Rows.Find(ll_staticID).Item("IsDeleted") = True
            ' Every row that matches the static ID gets IsDeleted set to True. None are removed
            ' from the table.
            dr_sender = odt_Employee.Select("AtStaticId =" & ll_staticID)
            For Each ldr_exsiting In dr_sender
                ldr_exsiting.Item("ISDeleted") = True
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtRemarks_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRemarks.TextChanged
        Try
            ' The counter shows the used characters against the limit. For example, 42 characters
            ' in a box with MaxLength 500 reads "42/500".
            lblNotesCount.Text = Me.txtRemarks.Text.Length & "/" & Me.txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
