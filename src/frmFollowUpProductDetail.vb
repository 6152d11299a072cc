' A product line of a saved lead (frmLeadDetails' product tab), written from its callers: the product dialog of a
' lead (frmEnquiryProductDetail, whose Load fills the lists), which stores the line in
' EnquiryProduct at once (new or, with SetEditMode, the row SetEpID) and keeps pEnquiryProdDetail (keyed on epID)
' in step; on an edit the lead's enqAmount becomes pTotalAmount - pCurrentAmount + the new amount.
Imports System.Data.SqlClient

''' <summary>
''' Adds or edits one product line of a lead, writing EnquiryProduct at once and copying the change
''' into pEnquiryProdDetail. The Load handler fills the controls from the row that Rows.Find locates
''' by SetEpID, so that table needs a primary key. btnOK_Click checks wf_IsValid, computes quantity
''' times rate, runs the UPDATE or INSERT, then copies the same values into the table row and closes
''' with OK. Only an edit also rewrites the lead's enqAmount, using pTotalAmount and pCurrentAmount
''' set by the caller beforehand.
''' </summary>
Public Class frmFollowUpProductDetail
    Inherits frmEnquiryProductDetail

    Public Property pEnquiryProdDetail As DataTable
    Public Property pEnquiryID As Long
    Public Property SetEditMode As Boolean
    Public Property SetEpID As Long
    Public Property pTotalAmount As Double
    Public Property pCurrentAmount As Double

    Private Sub frmFollowUpProductDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If SetEditMode Then
                Dim ldr_Row As DataRow = pEnquiryProdDetail.Rows.Find(SetEpID)
                cboProduct.SelectedValue = ldr_Row("ProdID")
                ' A brand id of 0 means no brand, so the brand box keeps its current selection.
                If CLng(ldr_Row("bndID")) <> 0 Then cboBrand.SelectedValue = ldr_Row("bndID")
                txtModel.Text = ldr_Row("Model").ToString()
                txtQty.Text = ldr_Row("Quantity").ToString()
                txtRate.Text = ldr_Row("Rate").ToString()
                txtDescription.Text = ldr_Row("epDescription").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Protected Overrides Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Not wf_IsValid() Then Exit Sub
            ' Val reads the leading number of each text, so quantity 2 and rate 12.5 give 25, and
            ' non-numeric text counts as 0.
            Dim ld_Amount As Double = Val(txtQty.Text) * Val(txtRate.Text)
            ' No selected brand is stored as 0, which matches the check in Load and the empty
            ' Brand text set below.
            Dim ll_bndID As Long = If(cboBrand.SelectedIndex = -1, 0, CLng(cboBrand.SelectedValue))
            Dim lo_Params As SqlParameter() = {New SqlParameter("@enqID", pEnquiryID), New SqlParameter("@prodID", CLng(cboProduct.SelectedValue)),
                New SqlParameter("@bndID", ll_bndID), New SqlParameter("@model", Trim(txtModel.Text)),
                New SqlParameter("@qty", Val(txtQty.Text)), New SqlParameter("@rate", Val(txtRate.Text)),
                New SqlParameter("@amount", ld_Amount), New SqlParameter("@descr", Trim(txtDescription.Text)),
                New SqlParameter("@id", SetEpID)}
            Dim ldr_Row As DataRow
            If SetEditMode Then
                clsDataStore.Access.UpdateStatement("UPDATE EnquiryProduct SET prodID = @prodID, bndID = @bndID, epModel = @model, epQuantity = @qty, " &
                    "epRate = @rate, epAmount = @amount, epDescription = @descr WHERE epID = @id", lo_Params)
                ' Example: a total of 1000, a current line of 200 and a new amount of 350 give
                ' 1150, rounded to two decimals.
                clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqAmount = @amount WHERE enqID = @enqID",
                    {New SqlParameter("@amount", Math.Round(pTotalAmount - pCurrentAmount + ld_Amount, 2)), New SqlParameter("@enqID", pEnquiryID)})
                ' An edit changes the existing row in place, which is why it is not added again
                ' below.
                ldr_Row = pEnquiryProdDetail.Rows.Find(SetEpID)
            Else
                ' The returned value becomes the new row's epID key.
                Dim ll_ID As Long = clsDataStore.Access.InsertStatement("INSERT INTO EnquiryProduct (enqID, prodID, bndID, epModel, epQuantity, epRate, " &
                    "epAmount, epDescription) VALUES (@enqID, @prodID, @bndID, @model, @qty, @rate, @amount, @descr)", lo_Params)
                ldr_Row = pEnquiryProdDetail.NewRow()
                ldr_Row("epID") = ll_ID
                ldr_Row("enqID") = pEnquiryID
            End If
            ldr_Row("ProdID") = cboProduct.SelectedValue
            ldr_Row("bndID") = ll_bndID
            ldr_Row("Product Name") = cboProduct.Text
            ldr_Row("Brand") = If(ll_bndID = 0, "", cboBrand.Text)
            ldr_Row("Model") = Trim(txtModel.Text)
            ldr_Row("Quantity") = Val(txtQty.Text)
            ldr_Row("Rate") = Val(txtRate.Text)
            ldr_Row("Amount") = ld_Amount
            ldr_Row("epDescription") = Trim(txtDescription.Text)
            If Not SetEditMode Then pEnquiryProdDetail.Rows.Add(ldr_Row)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
