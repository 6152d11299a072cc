' Manages a lead details form's quotation list, tab captions, menu rights, and the product and
' contact grids of the enquiry identified by wl_enqID. The product and contact actions open the
' dialogs frmFollowUpProductDetail and frmFollowUpContacts, handing them the form's tables
' wodt_ProductDetail and wodt_ContactDetail. After each dialog closes, the code reads those same
' tables back. Product changes end by summing the table's amount column into txtAmount, and the
' add and delete paths also write that sum to Enquiry.enqAmount. Every handler shows a wait cursor
' and reports any exception in a message box instead of letting it escape.
Imports System.Windows.Forms

Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the quotations of the current enquiry into the shared wodt_Quotation table and
    ''' rebinds grdQuotation to it. The column aliases QID, Quotation No, Date and Amount are the
    ''' column names the grid binds to.
    ''' </summary>
    Private Sub tsmQuoRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuoRefresh.Click
        Try
            ' The table is emptied before the fill, so the grid shows only rows from this query.
            wodt_Quotation.Clear()
            Dim ls_SQL As String = "SELECT QuotationHeader.qhID AS [QID], " & _
                        "QuotationHeader.qhNo AS [Quotation No] ,QuotationHeader.qhDate AS [Date], " & _
                        "QuotationHeader.qhNetAmount AS [Amount] " & _
                        "FROM QuotationHeader " & _
                        "WHERE QuotationHeader.enqID = " & wl_enqID
            clsDataStore.Access.FillStatement(ls_SQL, wodt_Quotation)
            grdQuotation.DataSource = wodt_Quotation

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Loads every Team row into wodt_ReportTitle_Team. The field is replaced by the table that
    ''' FillStatement returns. If the query throws, the field keeps its earlier value and a message
    ''' is shown.
    ''' </summary>
    Private Sub wp_Get_ReportTitle_Team()

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = ""

            'Sql query to get Team
            ls_SQL = "Select * FROM Team "
            wodt_ReportTitle_Team = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Because the Catch swallows the error, this reset runs on both paths.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Rewrites six tab captions of utcFollowup with the row counts of their grids, so a grdContact
    ''' holding 3 rows gives "Contacts (3)". Each key must exist on the tab control. If one lookup
    ''' throws, the tabs after it keep their old captions.
    ''' </summary>
    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            utcFollowup.Tabs("FUFupDetails").Text = "Followups (" & Me.grdFollowUp.RowCount & ")"
            utcFollowup.Tabs("FupContact").Text = "Contacts (" & Me.grdContact.RowCount & ")"
            utcFollowup.Tabs("FUProducts").Text = "Products (" & Me.grdProductDetails.RowCount & ")"
            utcFollowup.Tabs("FUAttachment").Text = "Attachment (" & Me.grdAttachment.RowCount & ")"
            utcFollowup.Tabs("FUAttachments").Text = "Attachment(S) (" & Me.grdFTP.RowCount & ")"
            utcFollowup.Tabs("FUQuotation").Text = "Quotation (" & Me.grdQuotation.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the follow-up, attachment and quotation menu items from the user's
    ''' rights. A gl_ProfileID of -1 returns at once and leaves every item in its designer state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID = -1 Then
                Exit Sub
            End If

            ' pCallingFrm picks the module number passed to wf_CheckModuleRights, along with the
            ' three bw_ flags read below. A value other than the four listed leaves the flags as
            ' they already were.
            Select Case pCallingFrm
                Case "My"
                    modLogin.wf_CheckModuleRights(38, bw_Add, bw_Modify, bw_Delete)
                Case "Coordinator"
                    modLogin.wf_CheckModuleRights(72, bw_Add, bw_Modify, bw_Delete)
                Case "Team"
                    modLogin.wf_CheckModuleRights(76, bw_Add, bw_Modify, bw_Delete)
                Case "Organization"
                    modLogin.wf_CheckModuleRights(10, bw_Add, bw_Modify, bw_Delete)
            End Select

            ' Both branches of each If cover the two Boolean values, so the menu items always end
            ' up matching their flag.
            If bw_Add = False Then
                Me.tsmAddAttachFile.Enabled = False
                Me.tsmAddFollowupDetail.Enabled = False
            ElseIf bw_Add = True Then
                Me.tsmAddAttachFile.Enabled = True
                Me.tsmAddFollowupDetail.Enabled = True
            End If

            If bw_Modify = False Then
                Me.tsmEditFollowupDetail.Enabled = False
            ElseIf bw_Modify = True Then
                Me.tsmEditFollowupDetail.Enabled = True
            End If

            If bw_Delete = False Then
                Me.tsmDeleteAttachFile.Enabled = False
                Me.tsmDeleteFollowupDetail.Enabled = False
            ElseIf bw_Delete = True Then
                Me.tsmDeleteAttachFile.Enabled = True
                Me.tsmDeleteFollowupDetail.Enabled = True
            End If


            ' Quotation add follows the enabled state of the matching quotation tool on ow_Main's
            ' menu, not the bw_ flags. It changes only for the same four pCallingFrm values.
            Select Case pCallingFrm
                Case "My"
                    tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuMyQuotation").SharedProps.Enabled
                Case "Coordinator"
                    tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuCoordinatorQuotation").SharedProps.Enabled
                Case "Team"
                    tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuTeamQuotation").SharedProps.Enabled
                Case "Organization"
                    tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuOrgQuotation").SharedProps.Enabled
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub


#Region "Context Menu Strip Product..."


    'Context Menu Strip of Product Click event
    Private Sub btnmnuPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuPro.Click
        ' Drops the product menu 10 pixels right of and 15 pixels below the button's top-left
        ' corner.
        Me.Cursor = Cursors.WaitCursor
        Try
            cmsProduct.Show(btnmnuPro, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    'Add Product
    Private Sub tsmiProductAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiProductAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_AddProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Edit Product
    Private Sub tsmiProductEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiProductEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_EditProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Delete Product
    Private Sub tsmiProductDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiProductDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Add Product Details Function....
    Private Sub wp_AddProductDetail()

        ' The dialog is given the form's product table, the enquiry ID and the current total.
        ' txtAmount must hold a number, or CDbl throws before the dialog opens. The total is
        ' recomputed from wodt_ProductDetail after the dialog closes, whatever button closed it.
        Me.Cursor = Cursors.WaitCursor

        Dim odr_Row As DataRow
        Dim of_addproduct As New frmFollowUpProductDetail
        Dim ld_Amt As Double
        Dim ld_TAmt As Double
        Try

            of_addproduct.pEnquiryProdDetail = wodt_ProductDetail
            of_addproduct.pEnquiryID = wl_enqID
            of_addproduct.SetEditMode = False

            of_addproduct.pTotalAmount = CDbl(Me.txtAmount.Text)

            of_addproduct.ShowDialog()

            ld_TAmt = 0

            ' A DBNull amount makes the addition throw, which skips the database update below.
            For Each odr_Row In wodt_ProductDetail.Rows
                ld_TAmt = odr_Row("amount") + ld_TAmt
            Next

            ' For example, rows of 19.999 and 5 sum to 24.999, which rounds to 25. That rounded
            ' value in the text box is what gets saved.
            Me.txtAmount.Text = Math.Round(ld_TAmt, 2)

            ld_Amt = CDbl(Me.txtAmount.Text)
            ' InvariantCulture keeps a dot as the decimal separator in the SQL whatever the user's
            ' locale. The UPDATE runs on its own, outside any transaction.
            Dim ls_Update As String = "UPDATE Enquiry set enqAmount= " & ld_Amt.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE enqID= " & wl_enqID
            clsDataStore.Access.UpdateStatement(ls_Update)

            ' Tab counts are refreshed only when lg_Edition is 5.
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ld_TAmt = Nothing

            odr_Row = Nothing
            ' The Finally disposes the dialog on both the normal and the error path.
            of_addproduct.Dispose()
            of_addproduct = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Edit Product Detail Function ....
    Private Sub wp_EditProductDetail()

        ' Opens the product dialog in edit mode for the grid's current row, passing its epID, its
        ' amount and the form total. Afterwards only txtAmount is recomputed: this path writes no
        ' enqAmount and refreshes no tab counts. The caller sets the wait cursor.
        Dim odr_Row As DataRow
        Dim ld_TAmt As Double
        Dim of_EditProd As New frmFollowUpProductDetail

        Try

            ' Exit Sub inside the Try still runs the Finally, so the dialog is disposed.
            If Me.grdProductDetails.RowCount = 0 Then
                MsgBox("Please Select A Product To Edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(Me.grdProductDetails, "Please Select A Product To Edit")
                Exit Sub
            End If

            of_EditProd.SetEpID = CLng(Me.grdProductDetails.CurrentRow.Cells("epID").Value)
            of_EditProd.pEnquiryProdDetail = wodt_ProductDetail
            of_EditProd.pEnquiryID = wl_enqID
            of_EditProd.SetEditMode = True
            of_EditProd.pTotalAmount = CDbl(Me.txtAmount.Text)
            of_EditProd.pCurrentAmount = CDbl(Me.grdProductDetails.CurrentRow.Cells("Amount").Value)


            of_EditProd.ShowDialog()

            ld_TAmt = 0

            For Each odr_Row In wodt_ProductDetail.Rows
                ld_TAmt = odr_Row("amount") + ld_TAmt
            Next

            Me.txtAmount.Text = Math.Round(ld_TAmt, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ld_TAmt = Nothing
            odr_Row = Nothing
            of_EditProd.Dispose()
        End Try
    End Sub

    'Delete Product Detail Function....
    Private Sub wp_DeleteProductDetail()

        ' Deletes the current product from EnquiryProduct and rewrites enqAmount inside one
        ' transaction. An empty grid exits through Exit Try, so the cursor is still reset.
        Me.Cursor = Cursors.WaitCursor

        Dim ld_TotalAmount As Double
        Dim ll_EpId As Long
        Dim odr_Row As DataRow

        Dim otrans As New clsDataStore.Access.Transaction

        Try

            If Me.grdProductDetails.RowCount = 0 Then
                MsgBox(" Please Select A Product To Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(Me.grdProductDetails, "Please Select A Product To Delete.")
                Exit Try
            End If

            ll_EpId = CLng(Me.grdProductDetails.CurrentRow.Cells("epID").Value)
            ' Find needs wodt_ProductDetail to have a primary key on epID. With no matching row,
            ' odr_Row is Nothing and the DELETE line throws after the transaction has begun, which
            ' sends control to the rollback.
            odr_Row = wodt_ProductDetail.Rows.Find(ll_EpId)

            otrans.BeginTransaction()

            ' The database delete comes before the total is recomputed. The table row is removed
            ' only after the commit.
            otrans.DeleteStatement("DELETE FROM EnquiryProduct WHERE epID = " & odr_Row("epID"))

            ld_TotalAmount = 0
            ' odr_Row is reused as the loop variable. The row being deleted is left out, so the
            ' sum covers only the remaining rows.
            For Each odr_Row In wodt_ProductDetail.Rows
                If CLng(odr_Row("epID")) <> ll_EpId Then
                    ld_TotalAmount = odr_Row("amount") + ld_TotalAmount
                End If
            Next

            ' For example, rows of 40.25, 10.10 and 5, deleting the 10.10 row, give 45.25. That
            ' figure is stored and shown.
            Dim ld_Amount As Double = Math.Round(ld_TotalAmount, 2)
            Dim ls_Update As String = "UPDATE Enquiry SET enqAmount= " & ld_Amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE enqID=" & wl_enqID
            otrans.UpdateStatement(ls_Update)

            ' The table row is looked up again because odr_Row now holds the loop's last row.
            ' Removing it only after the commit keeps the grid showing the product whenever the
            ' transaction rolls back.
            otrans.CommitTransaction()
            wodt_ProductDetail.Rows.Remove(wodt_ProductDetail.Rows.Find(ll_EpId))
            Me.txtAmount.Text = ld_Amount

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            ' Any failure between BeginTransaction and the commit, including the commit itself, is
            ' rolled back here.
            otrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' A right click opens the product menu at the pointer's grid coordinates. It does nothing when
    ''' lg_Edition is 1. When pClosureViewDetails is set, the menu is hidden and never shown.
    ''' </summary>
    Private Sub grdProductDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdProductDetails.MouseDown
        Dim pt As Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If pClosureViewDetails = True Then
                Me.cmsProduct.Visible = False
                Exit Try
            End If

            If lg_Edition <> 1 Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    pt.X = e.X
                    pt.Y = e.Y
                    Me.cmsProduct.Show(Me.grdProductDetails, pt)
                    ' Resetting pt after Show does not affect the menu already shown.
                    pt = New Point()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "Context Menu Strip Contact.."

    Private Sub btnMnuContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMnuContacts.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the same 10,15 offset as the product menu button.
            cmsContacts.Show(btnMnuContacts, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Works like the product grid handler but has no lg_Edition check, so contacts get the menu in
    ''' every edition.
    ''' </summary>
    Private Sub grdContact_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdContact.MouseDown
        Dim pt As Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If pClosureViewDetails = True Then
                Me.cmsContacts.Visible = False
                Exit Try
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                pt.X = e.X
                pt.Y = e.Y
                Me.cmsContacts.Show(Me.grdContact, pt)
                pt = New Point
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub tsmiContactAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiContactAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only this call and its error message are handled here; the called method manages its
            ' own cursor and dialog.
            wp_ContactDetails_Add()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiContactEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiContactEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ContactDetails_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiContactDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiContactDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ContactDetails_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Add ContactDetails Function....
    Private Sub wp_ContactDetails_Add()
        ' The contact dialog is given the form's contact table and the enquiry ID in add mode. Any
        ' list changes are left to the dialog, and only the tab counts are refreshed afterwards
        ' when lg_Edition is 5.
        Me.Cursor = Cursors.WaitCursor
        Dim odr_Row As DataRow
        Dim of_addContact As New frmFollowUpContacts
        Try

            of_addContact.pContact = wodt_ContactDetail
            of_addContact.pEnquiryID = wl_enqID
            of_addContact.SetEditMode = False

            of_addContact.ShowDialog()

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            odr_Row = Nothing
            of_addContact.Dispose()
            of_addContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Edit ContactDetails Function....
    Private Sub wp_ContactDetails_Edit()
        ' Opens the contact dialog in edit mode for the current row's lConID. An empty grid sets
        ' an error marker on grdContact and skips the dialog, while the Finally still disposes it.
        Me.Cursor = Cursors.WaitCursor
        Dim odr_Row As DataRow
        Dim of_EditContact As New frmFollowUpContacts
        Try
            If Me.grdContact.RowCount = 0 Then
                MsgBox("Please Select a Contact to Edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(Me.grdContact, "Please Select a Contact to Edit")
                Exit Try
            End If

            of_EditContact.SetlConID = CLng(Me.grdContact.CurrentRow.Cells("lConID").Value)
            of_EditContact.pContact = wodt_ContactDetail
            of_EditContact.pEnquiryID = wl_enqID
            of_EditContact.SetEditMode = True
            of_EditContact.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            odr_Row = Nothing
            of_EditContact.Dispose()
            of_EditContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Delete ContactDetails Function....
    Private Sub wp_ContactDetails_Delete()

        ' Deletes the current contact without a transaction: the LeadContact row goes first, then
        ' the table row. If the database delete throws, the row stays in wodt_ContactDetail and
        ' the grid.
        Me.Cursor = Cursors.WaitCursor

        Dim ll_lConID As Long
        Dim odr_Row As DataRow
        Try

            If Me.grdContact.RowCount = 0 Then
                MsgBox(" Please Select a Contact to Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(Me.grdContact, "Please Select a Contact to Delete.")
                Exit Try
            End If

            ll_lConID = CLng(Me.grdContact.CurrentRow.Cells("lConID").Value)
            ' Find needs a primary key on lConID. A missing row leaves odr_Row as Nothing, so the
            ' next line throws and nothing is deleted.
            odr_Row = wodt_ContactDetail.Rows.Find(ll_lConID)

            clsDataStore.Access.DeleteStatement("DELETE FROM LeadContact WHERE lConID = " & odr_Row("lConID"))
            wodt_ContactDetail.Rows.Remove(odr_Row)

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region


End Class
