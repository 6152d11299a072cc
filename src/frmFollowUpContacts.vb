' A contact of a saved lead (frmLeadDetails' contact tab), written from its callers: it stores the contact in
' LeadContact at once (new or, with SetEditMode, the row SetlConID) and keeps pContact (keyed on lConID) in step.
Imports System.Data.SqlClient

Public Class frmFollowUpContacts

    Public Property pContact As DataTable
    Public Property pEnquiryID As Long
    Public Property SetEditMode As Boolean
    Public Property SetlConID As Long

    Private Sub frmFollowUpContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If SetEditMode Then
                Dim ldr_Row As DataRow = pContact.Rows.Find(SetlConID)
                txtName.Text = ldr_Row("lConName").ToString()
                txtDesignation.Text = ldr_Row("lConDesignation").ToString()
                txtMobile.Text = ldr_Row("lConMobile").ToString()
                txtTelephone.Text = ldr_Row("lConTelephone").ToString()
                txtEmailID.Text = ldr_Row("lConEmailID").ToString()
                txtAddress.Text = ldr_Row("lConAddress").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Trim(txtName.Text) = "" Then
                errDialog.SetError(txtName, "Please enter the contact name")
                MsgBox("Please enter the contact name", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Dim lo_Params As SqlParameter() = {New SqlParameter("@enqID", pEnquiryID), New SqlParameter("@name", Trim(txtName.Text)),
                New SqlParameter("@desig", Trim(txtDesignation.Text)), New SqlParameter("@mobile", Trim(txtMobile.Text)),
                New SqlParameter("@tel", Trim(txtTelephone.Text)), New SqlParameter("@mail", Trim(txtEmailID.Text)),
                New SqlParameter("@addr", Trim(txtAddress.Text)), New SqlParameter("@id", SetlConID)}
            Dim ldr_Row As DataRow
            If SetEditMode Then
                clsDataStore.Access.UpdateStatement("UPDATE LeadContact SET lConName = @name, lConDesignation = @desig, lConMobile = @mobile, " &
                    "lConTelephone = @tel, lConEmailID = @mail, lConAddress = @addr WHERE lConID = @id", lo_Params)
                ldr_Row = pContact.Rows.Find(SetlConID)
            Else
                Dim ll_ID As Long = clsDataStore.Access.InsertStatement("INSERT INTO LeadContact (enqID, lConName, lConDesignation, lConMobile, " &
                    "lConTelephone, lConEmailID, lConAddress) VALUES (@enqID, @name, @desig, @mobile, @tel, @mail, @addr)", lo_Params)
                ldr_Row = pContact.NewRow()
                ldr_Row("lConID") = ll_ID
                ldr_Row("enqID") = pEnquiryID
            End If
            ldr_Row("lConName") = Trim(txtName.Text)
            ldr_Row("lConDesignation") = Trim(txtDesignation.Text)
            ldr_Row("lConMobile") = Trim(txtMobile.Text)
            ldr_Row("lConTelephone") = Trim(txtTelephone.Text)
            ldr_Row("lConEmailID") = Trim(txtEmailID.Text)
            ldr_Row("lConAddress") = Trim(txtAddress.Text)
            If Not SetEditMode Then pContact.Rows.Add(ldr_Row)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
