' A contact of a saved lead (frmLeadDetails' contact tab), written from its callers: the contact dialog of a lead
' (frmContact), which stores the contact in LeadContact at once (new or, with SetEditMode, the row SetlConID) and
' keeps pContact (keyed on lConID) in step.
Imports System.Data.SqlClient

Public Class frmFollowUpContacts
    Inherits frmContact

    Public Property pEnquiryID As Long
    Public Property SetlConID As Long

    Public Property pContact As DataTable
        Get
            Return Contact
        End Get
        Set(ByVal value As DataTable)
            Contact = value
        End Set
    End Property

    Public Property SetEditMode As Boolean
        Get
            Return staticID <> 0
        End Get
        Set(ByVal value As Boolean)
            staticID = If(value, SetlConID, 0)
        End Set
    End Property

    Protected Overrides Function wf_StoreRow() As DataRow
        Dim lo_Params As SqlParameter() = {New SqlParameter("@enqID", pEnquiryID), New SqlParameter("@name", Trim(txtName.Text)),
            New SqlParameter("@desig", Trim(txtDesignation.Text)), New SqlParameter("@mobile", Trim(txtMobile.Text)),
            New SqlParameter("@tel", Trim(txtTelephone.Text)), New SqlParameter("@mail", Trim(txtEmailID.Text)),
            New SqlParameter("@addr", Trim(txtAddress.Text)), New SqlParameter("@id", staticID)}
        If SetEditMode Then
            clsDataStore.Access.UpdateStatement("UPDATE LeadContact SET lConName = @name, lConDesignation = @desig, lConMobile = @mobile, " &
                "lConTelephone = @tel, lConEmailID = @mail, lConAddress = @addr WHERE lConID = @id", lo_Params)
            Return MyBase.wf_StoreRow()
        End If
        Dim ldr_Row As DataRow = Contact.NewRow()
        ldr_Row("lConID") = clsDataStore.Access.InsertStatement("INSERT INTO LeadContact (enqID, lConName, lConDesignation, lConMobile, " &
            "lConTelephone, lConEmailID, lConAddress) VALUES (@enqID, @name, @desig, @mobile, @tel, @mail, @addr)", lo_Params)
        ldr_Row("enqID") = pEnquiryID
        Return ldr_Row
    End Function

End Class
