' Manages the product lines of a quotation, lookup of a quotation by typed number, the item counts
' on the tab captions, and the form's setup on load. Add and edit open the frmQuotProducts dialog
' on the shared wodt_Qproducts table. Add, edit and delete all feed
' wp_Calculate_GrossAmount_DeleteAllTax, and in edition 5 wp_TotalCount then refreshes the tab
' captions. The load handler runs a fixed chain of fill, format, rights, clear and edition calls,
' then puts the "auto" placeholder into the quotation number box. The right-click menu cmsProducts
' is shared by the products grid and the menu button.
Imports System.Data.Odbc
Imports ZipHelper

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "UltraSearchBox Methods"
    ''' <summary>
    ''' Stores the press point, relative to the search box, in the form-level ll_mloc, which the
    ''' MouseMove handler below reads while dragging.
    ''' </summary>
    Private Sub ultraSearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchBox.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then ll_mloc = e.Location
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub ultraSearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchBox.MouseMove
        Try
            ' Moves the box by how far the pointer has moved since the press. For example, a press
            ' at (10,5) and a move to (14,8) shift the box by (4,3). Because e.Location is
            ' relative to the box, which moves with the pointer, the offset stays correct while
            ' the drag continues.
            If e.Button = Windows.Forms.MouseButtons.Left Then ultraSearchBox.Location += e.Location - ll_mloc
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "MnuSearch Products..."
    Private Sub btnMnuProducts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMnuProducts.Click
        ' Opens the products context menu 10 pixels right of and 15 pixels below the button's
        ' top-left corner.
        cmsProducts.Show(btnMnuProducts, 10, 15)
    End Sub
#End Region

#Region "Quotation Products"
    ''' <summary>
    ''' Opens the product dialog with StaticID 0, where edit passes the selected row's
    ''' quotProdStaticID, and hands it wodt_Qproducts to work on.
    ''' </summary>
    Private Sub wp_Add_QuotProduct()
        Dim ldbl_ProductAmount As Double
        Dim wo_ProductRow As DataRow
        Dim frmProd As New frmQuotProducts
        Try
            frmProd.StaticID = 0
            frmProd.PISproducts = wodt_Qproducts
            frmProd.ShowDialog()
            ' Gross amount and taxes are recalculated only when the dialog reports a change.
            If frmProd.ChangeFlag = True Then
                wp_Calculate_GrossAmount_DeleteAllTax()
            End If
            ' In edition 5 the tab counts are refreshed even when nothing changed.
            If lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        Finally
            ldbl_ProductAmount = 0
            wo_ProductRow = Nothing
            ' Runs even after an error. A form shown with ShowDialog is not disposed when it
            ' closes, so it is released here.
            frmProd.Dispose()
            frmProd = Nothing
        End Try
    End Sub

    Private Sub tsmProductsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProductsAdd.Click
        Try
            wp_Add_QuotProduct()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmProductsEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmProductsEdit.Click
        Try
            wp_Edit_QuotProduct()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Edit_QuotProduct()
        Dim ldbl_ProductAmount As Double
        Dim wo_ProductRow As DataRow
        Dim frmProd As New frmQuotProducts
        Try
            ' An empty grid has no row to read a static ID from, so the user is warned and the
            ' error provider flags the grid.
            If grdProducts.RowCount = 0 Then
                MsgBox("Please select a product to edit", MsgBoxStyle.Exclamation)
                errProvider.SetError(grdProducts, "Please select a product to edit")
                Exit Sub
            End If
            ' The selected grid row's quotProdStaticID tells the dialog which product to edit.
            frmProd.StaticID = grdProducts.CurrentRow.Cells("quotProdStaticID").Value
            frmProd.PISproducts = wodt_Qproducts
            frmProd.ShowDialog()
            If frmProd.ChangeFlag = True Then wp_Calculate_GrossAmount_DeleteAllTax()
            If lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        Finally
            ldbl_ProductAmount = 0
            wo_ProductRow = Nothing
            frmProd.Dispose()
            frmProd = Nothing
        End Try
    End Sub

    Private Sub tsmProductsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProductsDelete.Click
        Try
            wp_Delete_QuotProduct()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes the selected product: the row stays in wodt_Qproducts with its IsDeleted and
    ''' IsDirty flags set, and totals are recalculated.
    ''' </summary>
    Private Sub wp_Delete_QuotProduct()
        Dim wl_StaticRowID As Long
        Dim ldbl_ProductAmount As Double
        Dim wo_ProductRow As DataRow
        Try
            If grdProducts.RowCount = 0 Then
                MsgBox(" Please select a product to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdProducts, " Please select a product to delete.")
                Exit Sub
            End If
            ' Get StaticID of current row
            wl_StaticRowID = grdProducts.CurrentRow.Cells("quotProdStaticID").Value
            ' Deleting Product from the grid by marking "IsDeleted" flag as true
            wodt_Qproducts.Rows.Find(wl_StaticRowID).Item("IsDeleted") = True
            ' Rows.Find looks the row up by the table's primary key. If no row matches, it returns
            ' Nothing, and the resulting exception lands in the Catch below.
            wodt_Qproducts.Rows.Find(wl_StaticRowID).Item("IsDirty") = True
            ' Unlike add and edit, the recalculation here is unconditional, because a delete
            ' always changes the product list.
            wp_Calculate_GrossAmount_DeleteAllTax()
            If lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Right-clicking the grid opens the products menu at the click point. The local ll_mloc hides
    ''' the form-level field, so this does not disturb the search-box drag.
    ''' </summary>
    Private Sub grdProducts_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdProducts.MouseDown
        Dim ll_mloc As New System.Drawing.Point
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ll_mloc.X = e.X
                ll_mloc.Y = e.Y
                cmsProducts.Show(grdProducts, ll_mloc)
                ll_mloc = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        ' Sits outside the Try, and the Catch swallows errors, so the arrow cursor is always
        ' restored.
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Retrieve"
    Private Sub txtQuotno_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuotno.Enter
        Try
            ' Clears the "auto" placeholder set on load, so the user can type a number straight
            ' away.
            If txtQuotno.Text = "auto" Then
                txtQuotno.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try

    End Sub

    Private Sub txtQuotno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuotno.KeyPress
        Try
            ' Character code 13 is the Enter key, so lookup happens only when Enter is pressed.
            If Asc(e.KeyChar) = 13 Then
                If IsNumeric(txtQuotno.Text) Then
                    ' In edition 5, when wl_qhID is 0, the team and employee combos are refilled
                    ' before retrieval.
                    If lg_Edition = 5 And wl_qhID = 0 Then
                        wp_Fill_Combo_Team()
                        wp_fill_CboEmployee()
                    End If
                    ' After retrieval the number is reselected, so the next number typed replaces
                    ' it.
                    wp_RetrieveByNumber()
                    txtQuotno.Focus()
                    txtQuotno.SelectAll()
                Else
                    MsgBox("Invalid Quotation No.", MsgBoxStyle.Information, "QuotationTracker")
                    ' The invalid text is saved because wp_Clear empties the form; it is put back
                    ' so the user can correct it.
                    Dim lsQuoteNo As String = txtQuotno.Text
                    wp_Clear()
                    txtQuotno.Text = lsQuoteNo
                    txtQuotno.Focus()
                    txtQuotno.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Total Count in Utab"
    ''' <summary>
    ''' Writes each grid's row count into its tab caption. For example, 3 products give the caption
    ''' "Products (3)".
    ''' </summary>
    Private Sub wp_TotalCount()
        Cursor = Cursors.WaitCursor
        ' Count All Products, Tax, Terms and display it on their respective tabs in utcQuotation
        Try
            utcQuotation.Tabs.Item("Products").Text = "Products" & " (" & grdProducts.RowCount & ")"
            utcQuotation.Tabs.Item("Tax").Text = "Tax" & " (" & grdTax.RowCount & ")"
            utcQuotation.Tabs.Item("Terms").Text = "Terms" & " (" & grdTerms.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "On Load"
    Private Sub frmQuotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            ' Each step that follows is inside one Try, so an error in any call skips all the
            ' setup calls after it.
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.VerticalScroll.Value = 0
            Me.Text = ""
            Me.ultraSearchBox.BringToFront()

            ' The header-note and thank-you-note objects are created only in edition 5.
            If lg_Edition = 5 Then
                wo_cpQuotationHeaderNote = New clsControlPanel.Quotation
                wo_cpQuotationThankyouNote = New clsControlPanel.Quotation
            End If

            ' Limit the quotation date to the license expiry date
            If lg_LicenseType <> 4 And lg_LicenseType <> 1 Then
                dtpQuotDate.MaxDate = og_License.ExpiryDate
            End If

            Call wp_set_Title_onLoad()
            Call wp_SetCurrentMonth() ' Sets current month on Load

            Call wp_Fill()

            Call TableFormat()
            Call wp_AddTableStyles()
            Call wp_AddTableStyles_TaxDetails()

            Call wp_FillCbo_QuotType()
            Call wp_FillCbo_TermsName()

            Call wp_FillSearchCombo()
            Call wp_FillSearchText()

            Call wp_CheckRightsOnLoad() 'Call to check Rights onLoad
            ' wp_Clear runs after the combos and grids are filled and formatted, and before
            ' wp_Fill_OnLoad.
            Call wp_Clear() ' Clears all the controls on the form when page loads
            Call wp_SetIcon()

            Call wp_Fill_OnLoad()
            Call wp_TableFormat_TermsDetails()
            Call wp_AddTableStyle_TermsDetails()
            Call wp_Set_ReportTitle_ControlPanel()

            Call wp_SetEdition()
            ' Set after wp_SetEdition and wp_Clear; txtQuotno_Enter removes it when the box gets
            ' focus.
            txtQuotno.Text = "auto"

            ' Add the default Terms to Quotation for Edition 3
            If lg_Edition = 3 Then Call wp_Add_TermsDetails_Standard()

            ' Edition 5 also loads the team report title and the employee's show-customer setting.
            If lg_Edition = 5 Then
                wp_Get_ReportTitle_Team()
                'Calling function to get Show Customer Name value of employee
                wp_GetShowCustomer()
            End If
            Call wp_set_Quotation_OnLoad()

            'Sets the Length of the Header and Thank You notes based on Edition
            Call wp_SetRemarkLength()
            Call wp_Set_MaxDate() 'setting max date
            Call wp_HideControls_QT()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reads empShowCustomer_syscID for the employee in ObjectForm.gl_EmpID, with a null field
    ''' turned into 0, and stores the single value in wl_ShowCustomer.
    ''' </summary>
    Private Sub wp_GetShowCustomer()
        Cursor = Cursors.WaitCursor
        Dim lsSql As String
        Try
            lsSql = "Select " & ClsFieldParser.FieldIsNull("empShowCustomer_syscID", 0) & _
                    " From Employee WHERE  empID = " & ObjectForm.gl_EmpID
            wl_ShowCustomer = clsDataStore.Access.GetSingleValue(lsSql)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Hide Lead and Contract button"
    ''' <summary>
    ''' Hides the lead and contract controls with no edition or rights check.
    ''' </summary>
    Private Sub wp_HideControls_QT()
        Cursor = Cursors.WaitCursor
        Try
            lblLead.Visible = False
            btnContract.Visible = False
            txtLead.Visible = False
            btnLeadOpen.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Set Max Date on Form Load"
    Private Sub wp_Set_MaxDate()
        Cursor = Cursors.WaitCursor
        Try
            dtpQuotDate.MaxDate = Today.Date
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Set Remark Length and Count"
    Private Sub wp_SetRemarkLength()
        Cursor = Cursors.WaitCursor
        Try
            ' Editions 3 and 4 allow 250 characters, edition 7 allows 500, and edition 5 allows
            ' 1000. Any other edition keeps the MaxLength already set on the text boxes.
            Select Case lg_Edition
                Case 3
                    Me.txtHeaderNote.MaxLength = 250
                    Me.txtThankYouNote.MaxLength = 250
                Case 4
                    Me.txtHeaderNote.MaxLength = 250
                    Me.txtThankYouNote.MaxLength = 250
                Case 7
                    Me.txtHeaderNote.MaxLength = 500
                    Me.txtThankYouNote.MaxLength = 500
                Case 5
                    Me.txtHeaderNote.MaxLength = 1000
                    Me.txtThankYouNote.MaxLength = 1000
            End Select

            ' Shows used characters over the limit. For example, a 40-character note with a 250
            ' limit shows "40/250".
            Me.lblNotesCountHeader.Text = Me.txtHeaderNote.Text.Length & "/" & Me.txtHeaderNote.MaxLength
            Me.lblNotesCountThankYou.Text = Me.txtThankYouNote.Text.Length & "/" & Me.txtThankYouNote.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Fill Employees"
    Private Sub wp_fill_CboEmployee()
        Dim lsSQL As String
        Cursor = Cursors.WaitCursor
        Try
            ' Lists only active employees, sorted by name, as the combo's rows.
            lsSQL = "SELECT empID,empName from Employee WHERE empIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            Me.cboCreatedBy.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            Me.cboCreatedBy.ValueMember = "empID"
            Me.cboCreatedBy.DisplayMember = "empName"
            ' Binding the data source selects the first employee, so the selection is reset to
            ' show no employee.
            Me.cboCreatedBy.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        Finally
            lsSQL = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region
End Class
