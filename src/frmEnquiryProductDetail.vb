' A product line of a lead (frmNewEnquiry's Products tab), written from its callers: StaticID 0 adds a row to
' EnquiryProdDetail, any other value edits the row with that EPDetailStaticID; Amount = Qty x Rate. The lead's
' Save stores the rows.
Public Class frmEnquiryProductDetail

    ''' <summary>
    ''' Zero means add a new line; any other value is the key of the row to edit, looked up with
    ''' Rows.Find, so EnquiryProdDetail needs a primary key for that lookup.
    ''' </summary>
    Public Property StaticID As Long
    ''' <summary>
    ''' The caller's table; rows are added or changed in it directly, and nothing in this form
    ''' writes to the database.
    ''' </summary>
    Public Property EnquiryProdDetail As DataTable

    Private Sub frmEnquiryProductDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only active products are listed, sorted by name; brands below are filtered and
            ' sorted the same way.
            cboProduct.DataSource = clsDataStore.Access.FillStatement("SELECT ProdID, ProdName FROM Product WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY ProdName")
            cboProduct.DisplayMember = "ProdName"
            cboProduct.ValueMember = "ProdID"
            cboBrand.DataSource = clsDataStore.Access.FillStatement("SELECT bndID, bndName FROM Brand WHERE bndIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY bndName")
            cboBrand.DisplayMember = "bndName"
            cboBrand.ValueMember = "bndID"
            ' Setting DataSource selects the first item, so both lists are cleared to start with
            ' nothing chosen.
            cboProduct.SelectedIndex = -1
            cboBrand.SelectedIndex = -1
            If StaticID <> 0 Then
                Dim ldr_Row As DataRow = EnquiryProdDetail.Rows.Find(StaticID)
                cboProduct.SelectedValue = ldr_Row("ProdID")
                ' A brand ID of 0 marks a line with no brand, so the brand list is left with no
                ' selection.
                If CLng(ldr_Row("bndID")) <> 0 Then cboBrand.SelectedValue = ldr_Row("bndID")
                txtModel.Text = ldr_Row("epModel").ToString()
                txtQty.Text = ldr_Row("Qty").ToString()
                txtRate.Text = ldr_Row("Rate").ToString()
                txtDescription.Text = ldr_Row("epDescription").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtQtyRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged, txtRate.TextChanged
        ' Val reads the leading number and gives 0 for blank or non-numeric text; for example Qty
        ' 3 and Rate 12.5 show 37.5.
        txtAmount.Text = CStr(Val(txtQty.Text) * Val(txtRate.Text))
    End Sub

    Protected Overridable Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not wf_IsValid() Then Exit Sub
            ' A new row stays detached until it is added below; an existing row is changed in
            ' place.
            Dim ldr_Row As DataRow = If(StaticID = 0, EnquiryProdDetail.NewRow(), EnquiryProdDetail.Rows.Find(StaticID))
            ldr_Row("ProdID") = cboProduct.SelectedValue
            ldr_Row("ProdName") = cboProduct.Text
            ' No brand is stored as ID 0 with an empty name, which the Load handler reads back as
            ' no selection.
            ldr_Row("bndID") = If(cboBrand.SelectedIndex = -1, 0, cboBrand.SelectedValue)
            ldr_Row("bndName") = If(cboBrand.SelectedIndex = -1, "", cboBrand.Text)
            ldr_Row("epModel") = Trim(txtModel.Text)
            ldr_Row("Qty") = Val(txtQty.Text)
            ldr_Row("Rate") = Val(txtRate.Text)
            ' Computed again from the text boxes rather than read from txtAmount.
            ldr_Row("Amount") = Val(txtQty.Text) * Val(txtRate.Text)
            ldr_Row("epDescription") = Trim(txtDescription.Text)
            ' Adding last means a failure in the assignments above leaves no half-filled new row
            ' in the table.
            If StaticID = 0 Then EnquiryProdDetail.Rows.Add(ldr_Row)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>A product is chosen and the quantity and rate are numbers; else says which is not.</summary>
    Protected Function wf_IsValid() As Boolean
        If cboProduct.SelectedIndex = -1 Then
            errDialog.SetError(cboProduct, "Please select a product")
            MsgBox("Please select a product", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return False
        End If
        ' The quantity must be numeric, but a blank rate passes and is saved as 0 through Val.
        If Not IsNumeric(txtQty.Text) OrElse (Trim(txtRate.Text) <> "" AndAlso Not IsNumeric(txtRate.Text)) Then
            errDialog.SetError(txtQty, "Please enter a numeric quantity and rate")
            MsgBox("Please enter a numeric quantity and rate", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return False
        End If
        Return True
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
