' One tax line of a quotation (frmQuotation's Tax tab), a dialog no file held, written from its callers:
' staticid 0 adds a row to dtTax, any other value edits the row with that qtStaticID. The tax is reckoned on the
' gross amount (SetTotalAmt), the billed amount (SetBilledAmt) or one product line of dtProdDetail; a tax marked
' "deduct" in the Tax master (TaxAddDeduct off) counts negative. The caller recomputes the totals after it closes.
Public Class frmQuotTax

    ''' <summary>
    ''' Used with dtTax.Rows.Find, so it must be a primary key value of dtTax.
    ''' </summary>
    Public Property staticid As Long
    Public Property pCallingMenu As frmQuotation.CallingMenuList
    Public Property dtTax As DataTable
    ''' <summary>
    ''' The gross and billed amounts are offered as the first two taxable items, in that order.
    ''' </summary>
    Public Property SetTotalAmt As Double
    Public Property SetBilledAmt As Double
    ''' <summary>
    ''' When Nothing, only the gross and billed amounts can be taxed.
    ''' </summary>
    Public Property dtProdDetail As DataTable

    ''' <summary>
    ''' Binding cboTaxableItem and setting the percentage during Load raise the events handled by
    ''' wp_Changed. This flag blocks them so one calculation runs in Finally instead.
    ''' </summary>
    Private wb_Loading As Boolean

    Private Sub frmQuotTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wb_Loading = True
            ' Percentage, fixed amount and add/deduct flag come with each tax, for
            ' SelectionChangeCommitted and wp_Calculate.
            cboTax.DataSource = clsDataStore.Access.FillStatement("SELECT taxID, taxName, TaxPercentage, TaxAmount, TaxAddDeduct FROM Tax WHERE TaxIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY taxName")
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            cboTax.SelectedIndex = -1
            ' An in-memory list of taxable items: Item is the display text, Amount the value
            ' taxed.
            Dim ldt_Items As New DataTable
            ldt_Items.Columns.Add("Item", GetType(String))
            ldt_Items.Columns.Add("Amount", GetType(Double))
            ldt_Items.Rows.Add("Gross Amount", SetTotalAmt)
            ldt_Items.Rows.Add("Billed Amount", SetBilledAmt)
            If dtProdDetail IsNot Nothing Then
                For Each ldr_Prod As DataRow In dtProdDetail.Rows
                    ' Deleted product lines are skipped. Each line is listed under its product
                    ' name, so two lines of one product show the same text.
                    If Not CBool(ldr_Prod("IsDeleted")) Then ldt_Items.Rows.Add(ldr_Prod("prodName").ToString(), CDbl(ldr_Prod("qdAmount")))
                Next
            End If
            cboTaxableItem.DataSource = ldt_Items
            cboTaxableItem.DisplayMember = "Item"
            cboTaxableItem.ValueMember = "Amount"
            ' A new tax line defaults to the gross amount.
            cboTaxableItem.SelectedIndex = 0
            If dtTax IsNot Nothing Then grdtax.DataSource = dtTax
            If staticid <> 0 Then
                Dim ldr_Row As DataRow = dtTax.Rows.Find(staticid)
                cboTax.SelectedValue = ldr_Row("TaxID")
                ' The taxable item is saved by its text, so it is found again by exact text. If
                ' that text is gone, -1 leaves Gross Amount selected. With duplicate names the
                ' first match wins. Either way the amount comes from the current list, not from
                ' the saved qtaxTaxableAmount.
                Dim ll_Item As Integer = cboTaxableItem.FindStringExact(ldr_Row("qtaxTaxableItem").ToString())
                If ll_Item >= 0 Then cboTaxableItem.SelectedIndex = ll_Item
                ' The saved percentage is restored instead of the master's, because setting
                ' SelectedValue raises no SelectionChangeCommitted.
                txtPercentage.Text = ldr_Row("qtaxPercentage").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            wb_Loading = False
            ' Runs even after a failed load, so the displayed amounts match whatever the controls
            ' hold.
            wp_Calculate()
        End Try
    End Sub

    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted
        Try
            ' The master percentage is copied in, and the user may change it afterwards.
            txtPercentage.Text = CType(cboTax.SelectedItem, DataRowView)("TaxPercentage").ToString()
            wp_Calculate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaxableItem.SelectedIndexChanged, txtPercentage.TextChanged
        If Not wb_Loading Then wp_Calculate()
    End Sub

    ''' <summary>Taxable amount of the chosen item, and the tax on it (the master's fixed amount when it has no %).</summary>
    Private Sub wp_Calculate()
        Dim ldbl_Taxable As Double = 0
        Dim ldbl_Tax As Double = 0
        If cboTaxableItem.SelectedIndex >= 0 Then ldbl_Taxable = CDbl(CType(cboTaxableItem.SelectedItem, DataRowView)("Amount"))
        ' Example: taxable 1000 at 18% gives 180.
        ldbl_Tax = ldbl_Taxable * Val(txtPercentage.Text) / 100
        If cboTax.SelectedIndex >= 0 Then
            Dim lo_Tax As DataRowView = CType(cboTax.SelectedItem, DataRowView)
            ' When the percentage is empty or 0 and the master has a fixed TaxAmount, that amount
            ' replaces the result whatever the taxable item. Example: 0% with a TaxAmount of 50
            ' gives 50.
            If Val(txtPercentage.Text) = 0 AndAlso Not IsDBNull(lo_Tax("TaxAmount")) Then ldbl_Tax = CDbl(lo_Tax("TaxAmount"))
            ' A deducting tax turns 180 into -180, so the caller can simply add up all tax lines.
            If Not IsDBNull(lo_Tax("TaxAddDeduct")) AndAlso Not CBool(lo_Tax("TaxAddDeduct")) Then ldbl_Tax = -ldbl_Tax
        End If
        ' btnOk_Click stores these rounded text box values, not the unrounded doubles.
        txtTaxableAmount.Text = CStr(Math.Round(ldbl_Taxable, 2))
        txtAmount.Text = CStr(Math.Round(ldbl_Tax, 2))
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If cboTax.SelectedIndex = -1 Then
                errProvider.SetError(cboTax, "Please select a Tax")
                MsgBox("Please select a Tax", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' An empty percentage is accepted and counts as 0, which takes the fixed-amount path
            ' in wp_Calculate.
            If Trim(txtPercentage.Text) <> "" AndAlso Not IsNumeric(txtPercentage.Text) Then
                errProvider.SetError(txtPercentage, "Please enter Tax in Numeric")
                MsgBox("Please enter Tax in Numeric", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ' Recalculating just before saving makes the stored amounts reflect the current
            ' controls.
            wp_Calculate()
            Dim ldr_Row As DataRow = If(staticid = 0, dtTax.NewRow(), dtTax.Rows.Find(staticid))
            ldr_Row("TaxID") = cboTax.SelectedValue
            ldr_Row("taxName") = cboTax.Text
            ' Stored as display text, the key that Load looks up with FindStringExact.
            ldr_Row("qtaxTaxableItem") = cboTaxableItem.Text
            ldr_Row("qtaxTaxableAmount") = Val(txtTaxableAmount.Text)
            ldr_Row("qtaxPercentage") = Val(txtPercentage.Text)
            ldr_Row("qtaxAmount") = Val(txtAmount.Text)
            ' Only rows with IsDirty set and IsDeleted unset are inserted by wp_Add.
            ldr_Row("IsDirty") = True
            If staticid = 0 Then dtTax.Rows.Add(ldr_Row)
            ' Unlike frmQuotProducts, no change flag is set, so the caller has only DialogResult
            ' to go on.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel leaves dtTax untouched.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
