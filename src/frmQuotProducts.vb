' One product line of a quotation (frmQuotation's Products tab), a dialog no file held, written from its callers:
' StaticID 0 adds a row to PISproducts, any other value edits the row with that quotProdStaticID;
' Amount = Qty x Rate less the discount. ChangeFlag tells the caller a row changed (it then recomputes the totals).
Public Class frmQuotProducts

    Public Property StaticID As Long
    Public Property PISproducts As DataTable
    Public Property ChangeFlag As Boolean

    ''' <summary>
    ''' wb_Loading keeps txtAmounts_TextChanged from recalculating while Load fills the text boxes.
    ''' It also stops that handler's own write to txtDiscountAmount from re-entering it.
    ''' </summary>
    Private wb_Loading As Boolean

    Private Sub frmQuotProducts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wb_Loading = True
            ' Only active products are listed. Unit, price and description are fetched with each
            ' product so cboProduct_SelectionChangeCommitted can copy them from the selected
            ' DataRowView without another query.
            cboProduct.DataSource = clsDataStore.Access.FillStatement("SELECT prodID, prodName, prodUnit, prodPrice, prodDescription FROM Product WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY prodName")
            cboProduct.DisplayMember = "prodName"
            cboProduct.ValueMember = "prodID"
            cboBrand.DataSource = clsDataStore.Access.FillStatement("SELECT bndID, bndName FROM Brand WHERE bndIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY bndName")
            cboBrand.DisplayMember = "bndName"
            cboBrand.ValueMember = "bndID"
            ' Both combos start with nothing selected. For a new line, the SelectedIndex = -1
            ' check in btnOk_Click then forces a product choice.
            cboProduct.SelectedIndex = -1
            cboBrand.SelectedIndex = -1
            If StaticID <> 0 Then
                ' Rows.Find needs StaticID to be a primary key value of PISproducts. A value with
                ' no row gives Nothing, the next line then throws, and the error is shown by the
                ' Catch below.
                Dim ldr_Row As DataRow = PISproducts.Rows.Find(StaticID)
                cboProduct.SelectedValue = ldr_Row("prodID")
                ' A bndID of 0 is how btnOk_Click stores a line without a brand, so the brand
                ' combo is left empty in that case.
                If CLng(ldr_Row("bndID")) <> 0 Then cboBrand.SelectedValue = ldr_Row("bndID")
                txtModel.Text = ldr_Row("qdModel").ToString()
                txtQty.Text = ldr_Row("qdQty").ToString()
                txtUnit.Text = ldr_Row("qdUnit").ToString()
                txtRate.Text = ldr_Row("qdRate").ToString()
                txtDiscountPercentage.Text = ldr_Row("qdDiscountPercentage").ToString()
                ' With wb_Loading still set, these assignments run no recalculation, so the saved
                ' discount amount is shown as stored rather than rederived from the percentage.
                txtDiscountAmount.Text = ldr_Row("qdDiscountAmount").ToString()
                txtDescription.Text = ldr_Row("qdDescription").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally clears the flag even when loading fails, so later edits still recalculate.
            wb_Loading = False
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only by a user pick, not by the SelectedValue set in
    ''' Load, so an edited line keeps its saved unit, rate and description until another product is
    ''' chosen.
    ''' </summary>
    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Try
            Dim lo_Row As DataRowView = CType(cboProduct.SelectedItem, DataRowView)
            txtUnit.Text = lo_Row("prodUnit").ToString()
            ' Writing txtRate raises txtAmounts_TextChanged, so the amount follows the new price.
            txtRate.Text = lo_Row("prodPrice").ToString()
            txtDescription.Text = lo_Row("prodDescription").ToString()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtAmounts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged, txtRate.TextChanged, txtDiscountPercentage.TextChanged, txtDiscountAmount.TextChanged
        If wb_Loading Then Exit Sub
        Dim ldbl_Value As Double = Val(txtQty.Text) * Val(txtRate.Text)
        ' The percentage sets the discount amount when the percentage itself was edited, or when
        ' qty or rate changed while a percentage is present; a typed discount amount is left
        ' alone. Example: qty 4 × rate 25.5 = 102, 10% gives discount 10.2 and amount 91.8; with
        ' 0% and a typed discount of 5, changing qty keeps 5.
        If sender Is txtDiscountPercentage OrElse (sender IsNot txtDiscountAmount AndAlso Val(txtDiscountPercentage.Text) <> 0) Then
            wb_Loading = True
            txtDiscountAmount.Text = CStr(Math.Round(ldbl_Value * Val(txtDiscountPercentage.Text) / 100, 2))
            wb_Loading = False
        End If
        ' Val reads only the leading numeric part of the text, so blank or non-numeric fields
        ' count as 0.
        txtAmount.Text = CStr(Math.Round(ldbl_Value - Val(txtDiscountAmount.Text), 2))
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If cboProduct.SelectedIndex = -1 Then
                errProvider.SetError(cboProduct, "Please select a product")
                MsgBox("Please select a product", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' Only qty and rate are checked; the discount fields go through Val, so bad text there
            ' becomes 0.
            If Not IsNumeric(txtQty.Text) OrElse Not IsNumeric(txtRate.Text) Then
                errProvider.SetError(txtQty, "Please enter a numeric quantity and rate")
                MsgBox("Please enter a numeric quantity and rate", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' In edit mode Find returns the row held by PISproducts, so the assignments below
            ' change the table directly. A new row joins the table only at Rows.Add.
            Dim ldr_Row As DataRow = If(StaticID = 0, PISproducts.NewRow(), PISproducts.Rows.Find(StaticID))
            ldr_Row("prodID") = cboProduct.SelectedValue
            ldr_Row("prodName") = cboProduct.Text
            ' 0 and an empty name mean no brand, the same convention Load reads back.
            ldr_Row("bndID") = If(cboBrand.SelectedIndex = -1, 0, cboBrand.SelectedValue)
            ldr_Row("bndName") = If(cboBrand.SelectedIndex = -1, "", cboBrand.Text)
            ldr_Row("qdModel") = Trim(txtModel.Text)
            ldr_Row("qdQty") = Val(txtQty.Text)
            ldr_Row("qdUnit") = Trim(txtUnit.Text)
            ldr_Row("qdRate") = Val(txtRate.Text)
            ldr_Row("qdDiscountPercentage") = Val(txtDiscountPercentage.Text)
            ldr_Row("qdDiscountAmount") = Val(txtDiscountAmount.Text)
            ' The amount is recomputed from the text boxes with the same formula as
            ' txtAmounts_TextChanged rather than read from txtAmount, e.g. 4 × 25.5 − 10.2 = 91.8.
            ldr_Row("qdAmount") = Math.Round(Val(txtQty.Text) * Val(txtRate.Text) - Val(txtDiscountAmount.Text), 2)
            ldr_Row("qdDescription") = Trim(txtDescription.Text)
            ' wp_Add inserts only rows whose IsDirty is set and IsDeleted is not.
            ldr_Row("IsDirty") = True
            If StaticID = 0 Then PISproducts.Rows.Add(ldr_Row)
            ChangeFlag = True
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel leaves PISproducts and ChangeFlag untouched.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
