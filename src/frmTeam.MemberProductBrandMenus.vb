' Runs the team form's menus and buttons for adding, editing and flagging team members, products
' and brands for deletion, and toggles the search and report-detail controls. Add and edit open
' modal dialogs and hand them the form's own tables (odt_TeamMembers, wo_TeamProducts,
' wo_TeamBrands), with a static ID of 0 meaning add mode, so the dialogs' changes land in the rows
' this form shows. Deletes never remove rows; they set IsDeleted and IsDirty on the row found by
' the table's primary key. Most handlers show the wait cursor, turn any exception into a critical
' message box and then restore the arrow cursor. The search combos disable their value control for
' choice 0, and reload cboSearchValue from usrChild or Employee for choices 1 and 2.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports System.Drawing.Printing

Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Form Events"

#Region "SearchBox Mouse Move"
    ''' <summary>
    ''' Drags the search box while the left button is held, moving it by the pointer's offset from
    ''' ll_mloc. For example, with ll_mloc at (5,5) and the pointer at (12,9), the box moves by
    ''' (7,4). e.Location is relative to the box itself, so once the box moves the pointer sits near
    ''' ll_mloc again, and the next move event adds only the new motion.
    ''' </summary>
    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            'Moveing of the User Control with the mouse
            If e.Button = Windows.Forms.MouseButtons.Left Then
                SearchBox.Location += (e.Location - ll_mloc)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "TeamMember"
    Private Sub btnmnuTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmnuTeam.Click
        ' Opens the team-member menu 10 pixels right of and 15 pixels below the button's top-left
        ' corner.
        cmsTeamMember.Show(btnmnuTeam, 10, 15)
    End Sub
    Private Sub tsmAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_AddTeamMembers()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens FrmTeamMember in add mode with the owner chosen in cboOwner and the shared team-member
    ''' table, so rows it adds appear in this form's grid. ShowDialog blocks until the dialog
    ''' closes, so Dispose and the recount run only afterwards. Totals are recounted only when
    ''' lg_Edition is 5.
    ''' </summary>
    Private Sub wp_AddTeamMembers()
        Cursor = Cursors.WaitCursor
        Dim FrmTeamMember As New FrmTeamMember
        Try
            FrmTeamMember.StaticID = 0
            ' If no owner is selected, SelectedValue is Nothing and that is what the dialog
            ' receives.
            FrmTeamMember.OwnerID = cboOwner.SelectedValue
            FrmTeamMember.odt_TeamMembers = odt_TeamMembers
            FrmTeamMember.ShowDialog()
            FrmTeamMember.Dispose()
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_DeleteTeamMembers()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Flags the current grid row's team member as deleted instead of removing it, so the row can
    ''' still be picked up as a dirty deletion. An empty grid shows a message, marks the grid with
    ''' errProvider and leaves through Exit Try, which still reaches the cursor reset.
    ''' </summary>
    Private Sub wp_DeleteTeamMembers()
        Cursor = Cursors.WaitCursor
        Dim ll_TMStaticID As Long
        Dim dr_TeamMembers As DataRow
        Try
            If grdTeamMember.RowCount = 0 Then
                MsgBox("Please Select an Employee to Delete.", MsgBoxStyle.Exclamation, Nothing)
                errProvider.SetError(grdTeamMember, "Please Select A Team To Delete.")
                Exit Try
            End If
            ' Rows.Find needs odt_TeamMembers to have a primary key on this ID. If no row matches,
            ' Find returns Nothing, the Item access throws, and the Catch reports it.
            ll_TMStaticID = grdTeamMember.CurrentRow.Cells("TMStaticId").Value
            odt_TeamMembers.Rows.Find(ll_TMStaticID).Item("IsDeleted") = True
            odt_TeamMembers.Rows.Find(ll_TMStaticID).Item("IsDirty") = True
            ' Also flags every row whose TMStaticId equals the ID, e.g. the filter "TMStaticId
            ' =42", which includes the row already set above. The ID is a Long, so the
            ' concatenated filter is always numeric. DataRow column lookup ignores case when there
            ' is no exact match, so "ISDeleted" reaches the IsDeleted column.
            Dim dr_TeamMember() As DataRow = odt_TeamMembers.Select("TMStaticId =" & ll_TMStaticID)
            For Each dr_TeamMembers In dr_TeamMember
                dr_TeamMembers.Item("ISDeleted") = True
                dr_TeamMembers.Item("IsDirty") = True
            Next
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' A right-click opens the same team-member menu at the click point in grid coordinates. Other
    ''' buttons only toggle the cursor.
    ''' </summary>
    Private Sub grdTeamMember_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTeamMember.MouseDown

        Dim pt As New Point()
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                pt.X = e.X
                pt.Y = e.Y
                cmsTeamMember.Show(grdTeamMember, pt)
                pt = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "MSCRM Type"
    ''' <summary>
    ''' Keeps one shared frmParameter in ObjectForm.ObjFrmParameter. If there is none, it creates
    ''' one as an MDI child of ow_Main; if one is already open, it only focuses that one. The
    ''' parameter type is preset to TeamType after Show, so the new form's Load has already run when
    ''' the value is set, and the cursor starts in the name box.
    ''' </summary>
    Private Sub btnAddType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddType.Click
        Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.TeamType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the team-type combo, so types added through frmParameter become selectable without
    ''' reopening the form.
    ''' </summary>
    Private Sub btnRefreshType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshType.Click
        Cursor = Cursors.WaitCursor
        Try

            Call wp_FillCombo_TeamType()
            cboType.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "TeamProduct"

    Private Sub tsmiTeamProductAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamProductAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_AddProducts()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiTeamProductEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamProductEdit.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_EditProducts()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiTeamProductDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamProductDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_DeleteProducts()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens frmTeamProducts in add mode (ID 0) on the shared product table, then disposes it once
    ''' the modal dialog closes.
    ''' </summary>
    Private Sub wp_AddProducts()

        Cursor = Cursors.WaitCursor
        Try
            Dim frmTeamProducts As New frmTeamProducts
            frmTeamProducts.pTeamProductStaticID = 0   'send 0 for Add Mode
            frmTeamProducts.pTeamProduct = wo_TeamProducts
            frmTeamProducts.ShowDialog()
            frmTeamProducts.Dispose()
            frmTeamProducts = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens frmTeamProducts on the current grid row's TeamProductStaticID, so the dialog edits
    ''' that row in the shared table. The dialog is created before the Try so that Finally can
    ''' always dispose it.
    ''' </summary>
    Private Sub wp_EditProducts()
        Dim pProduct As DataRow
        Cursor = Cursors.WaitCursor
        Dim frmTeamProducts As New frmTeamProducts
        Try
            If grdProducts.RowCount = 0 Then
                errProvider.SetError(grdProducts, "No Product found to Edit")
                MsgBox("Please Select a Product To Edit", MsgBoxStyle.Exclamation, Nothing)
                ' Exit Sub inside the Try still runs Finally, so the unused dialog is disposed. It
                ' skips this method's own cursor reset, but the calling menu handler resets the
                ' cursor after it returns.
                Exit Sub
            End If
            frmTeamProducts.pTeamProductStaticID = grdProducts.CurrentRow.Cells("TeamProductStaticID").Value
            frmTeamProducts.pTeamProduct = wo_TeamProducts
            frmTeamProducts.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            pProduct = Nothing
            frmTeamProducts.Dispose()
            frmTeamProducts = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Flags the current product row as deleted and dirty through a primary-key lookup on
    ''' wo_TeamProducts. An empty grid shows a message and marks the grid. A missing key makes Find
    ''' return Nothing, which throws and is reported by the Catch.
    ''' </summary>
    Private Sub wp_DeleteProducts()

        Cursor = Cursors.WaitCursor
        Dim ll_TeamProductStaticID As Long
        Try
            If grdProducts.RowCount = 0 Then
                errProvider.SetError(grdProducts, "No Product found to Delete")
                MsgBox("Please Select a Product To Delete", MsgBoxStyle.Exclamation, Nothing)
                Exit Try
            End If
            ll_TeamProductStaticID = grdProducts.CurrentRow.Cells("TeamProductStaticID").Value
            wo_TeamProducts.Rows.Find(ll_TeamProductStaticID).Item("IsDeleted") = True
            wo_TeamProducts.Rows.Find(ll_TeamProductStaticID).Item("IsDirty") = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub btnMnuProducts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMnuProducts.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Shows the product menu at the same 10,15 offset used for the team-member button.
            cmsTeamProducts.Show(btnMnuProducts, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A right-click on the products grid opens the product menu at the click point.
    ''' </summary>
    Private Sub grdProducts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdProducts.MouseDown
        Dim pt As New Point()
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                pt.X = e.X
                pt.Y = e.Y
                cmsTeamProducts.Show(grdProducts, pt)
                pt = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region
#Region "TeamBrand"

    ''' <summary>
    ''' A right-click on the brands grid opens the brand menu at the click point. Other buttons are
    ''' ignored apart from the cursor change.
    ''' </summary>
    Private Sub grdBrands_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBrands.MouseDown
        Dim pt As New Point()
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                pt.X = e.X
                pt.Y = e.Y
                cmsTeamBrands.Show(grdBrands, pt)
                pt = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub btnMnuBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMnuBrand.Click
        Cursor = Cursors.WaitCursor
        Try
            cmsTeamBrands.Show(btnMnuBrand, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiTeamBrandAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamBrandAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_AddBrands()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiTeamBrandEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamBrandEdit.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_EditBrands()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiTeamBrandDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiTeamBrandDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_DeleteBrands()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens frmTeamBrands in add mode (ID 0) on the shared brand table, so brands it adds show up
    ''' in this form.
    ''' </summary>
    Private Sub wp_AddBrands()

        Cursor = Cursors.WaitCursor
        Try
            Dim frmTeamBrands As New frmTeamBrands
            frmTeamBrands.pTeamBrandStaticID = 0   'send 0 for Add Mode
            frmTeamBrands.pTeamBrand = wo_TeamBrands
            frmTeamBrands.ShowDialog()
            frmTeamBrands.Dispose()
            frmTeamBrands = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens frmTeamBrands on the current row's TeamBrandStaticID. As with products, Exit Sub on an
    ''' empty grid still disposes the dialog in Finally, and the caller restores the cursor.
    ''' </summary>
    Private Sub wp_EditBrands()
        Cursor = Cursors.WaitCursor
        Dim frmTeamBrands As New frmTeamBrands
        Try
            If grdBrands.RowCount = 0 Then
                errProvider.SetError(grdBrands, "No Brand found to Edit")
                MsgBox("Please Select a Brand To Edit", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            End If
            frmTeamBrands.pTeamBrandStaticID = grdBrands.CurrentRow.Cells("TeamBrandStaticID").Value
            frmTeamBrands.pTeamBrand = wo_TeamBrands
            frmTeamBrands.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            frmTeamBrands.Dispose()
            frmTeamBrands = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Flags the current brand row as deleted and dirty through a primary-key lookup on
    ''' wo_TeamBrands. There is no second Select pass here, so only the row that Find returns is
    ''' changed.
    ''' </summary>
    Private Sub wp_DeleteBrands()

        Cursor = Cursors.WaitCursor
        Dim ll_TeamBrandStaticID As Long
        Try
            If grdBrands.RowCount = 0 Then
                errProvider.SetError(grdBrands, "No Brand found to Delete")
                MsgBox("Please Select a Brand To Delete", MsgBoxStyle.Exclamation, Nothing)
                Exit Try
            End If
            ll_TeamBrandStaticID = grdBrands.CurrentRow.Cells("TeamBrandStaticID").Value
            wo_TeamBrands.Rows.Find(ll_TeamBrandStaticID).Item("IsDeleted") = True
            wo_TeamBrands.Rows.Find(ll_TeamBrandStaticID).Item("IsDirty") = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#End Region

#Region "Form Control Events"

#Region "Check Box Checked Changed Event"

    ''' <summary>
    ''' While all products are shown, the product context menu is disabled, so its add, edit and
    ''' delete items can't act on that list. Unchecking enables the menu again.
    ''' </summary>
    Private Sub chkShowAllProducts_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowAllProducts.CheckedChanged

        Cursor = Cursors.WaitCursor

        Try
            If chkShowAllProducts.Checked = False Then
                cmsTeamProducts.Enabled = True
            Else
                cmsTeamProducts.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same rule for brands: checking show-all disables the brand menu, and unchecking enables it.
    ''' </summary>
    Private Sub chkShowAllBrands_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowAllBrands.CheckedChanged
        Cursor = Cursors.WaitCursor

        Try
            If chkShowAllBrands.Checked = False Then

                cmsTeamBrands.Enabled = True

            Else
                cmsTeamBrands.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Checking the box disables the report name, address, contact and tax-number labels and text
    ''' boxes, and unchecking enables them. Their text is left unchanged either way.
    ''' </summary>
    Private Sub chkControlPanel_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkControlPanel.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            If chkControlPanel.Checked = False Then

                lblReportName.Enabled = True
                lblReportAddress.Enabled = True
                lblReportContact.Enabled = True
                lblReportTaxNo.Enabled = True
                txtReportName.Enabled = True
                txtReportAddress.Enabled = True
                txtReportContact.Enabled = True
                txtReportTaxNo.Enabled = True
            Else
                lblReportName.Enabled = False
                lblReportAddress.Enabled = False
                lblReportContact.Enabled = False
                lblReportTaxNo.Enabled = False
                txtReportName.Enabled = False
                txtReportAddress.Enabled = False
                txtReportContact.Enabled = False
                txtReportTaxNo.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Combo Selection Commit Event"
    ''' <summary>
    ''' Search field 0 disables the free-text value, greys it out and clears any typed text. Any
    ''' other field enables the text box with a white background and keeps its text.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Cursor = Cursors.WaitCursor

        Try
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

        Cursor = Cursors.Arrow
    End Sub
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Cursor = Cursors.WaitCursor

        Try
            ' A value of 0 disables the value combo and clears its selection, but the previously
            ' loaded list stays in it.
            Select Case cboSearchCombo.SelectedValue
                Case 0
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select

            ' Only choices 1 (team type) and 2 (owner) reload the list. Any other nonzero value
            ' enables the combo with whatever list it already holds.
            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_fillSearch_Type()

                Case 2
                    wp_fillSearch_OwnerName()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads active child entries of the TeamType parent from usrChild, sorted by name, into the
    ''' search value combo. The active flag comes from ClsValueParser.BooleanValue(True), so the
    ''' literal matches what the data store expects for true.
    ''' </summary>
    Private Sub wp_fillSearch_Type()
        Cursor = Cursors.WaitCursor
        Dim SqlStr As String

        Try
            SqlStr = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & eUsrParent.TeamType & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            ' The data source is bound before the value and display members are set. SelectedIndex
            ' is then set to -1 so that no entry is preselected and no search value is implied.
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(SqlStr)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active employees, sorted by name, as the owner choices, with empID as the value and
    ''' empName shown. The same cboSearchValue is rebound each time, replacing the team-type list.
    ''' </summary>
    Private Sub wp_fillSearch_OwnerName()
        Cursor = Cursors.WaitCursor
        Dim SqlStr As String

        Try
            SqlStr = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(SqlStr)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
