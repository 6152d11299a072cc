' Issue 11: leads (frmNewEnquiry, frmLeadDetails and the dialogs they open).
Public Class LeadsTests

    ''' <summary>Opens the lead screen in a scope the way the main menu does (slot + CallingFrm, MDI child).</summary>
    Private Shared Function OpenLeads(ByVal scope As String) As frmNewEnquiry
        Session.Login()
        modLogin.lg_Edition = 3 ' the edition frmWelcome sets; other tests change it
        Dim lo_Form As New frmNewEnquiry With {.CallingFrm = scope}
        ObjectForm.ObjFrmNewEnquiry_Org = lo_Form
        lo_Form.MdiParent = BasCommon.ow_Main
        Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
        Return lo_Form
    End Function

    <Fact>
    Public Sub NewLead_WithAContact_IsSaved()
        Dim lo_Form = OpenLeads("Organization")
        Dim ls_Name As String = "Lead " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            Ui.Run(Sub() Invoke(lo_Form, "wp_AddContactDetails"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtName"), TextBox).Text = ls_Name & " contact"
                       Click(dlg, "btnOK")
                   End Sub)
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ls_Name
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedIndex = 0
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Assert.Contains(lo_Msgs, Function(m) m.StartsWith("QuotationTracker|New Lead no. "))
            Dim ll_enqID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT enqID FROM Enquiry WHERE enqName = @name", {New SqlClient.SqlParameter("@name", ls_Name)}))
            Assert.Equal(ls_Name & " contact", CStr(clsDataStore.Access.GetSingleValue("SELECT lConName FROM LeadContact WHERE enqID = @id", {New SqlClient.SqlParameter("@id", ll_enqID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewLead_WithoutAName_IsRefused()
        Dim lo_Form = OpenLeads("Organization")
        Try
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ""
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Assert.Equal("Enter a Name", DirectCast(Member(lo_Form, "ErrNewEnquiry"), ErrorProvider).GetError(DirectCast(Member(lo_Form, "txtName"), Control)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_AddsAContactToASavedLead()
        Session.Login()
        Dim ls_Name As String = "Contact " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim ll_enqID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@name, 1, GETDATE())", {New SqlClient.SqlParameter("@name", ls_Name)})
        Dim lo_Form As New frmLeadDetails With {.pEnquiyID = ll_enqID, .pCallingFrm = "Organization"}
        Try
            Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
            Ui.Run(Sub() Invoke(lo_Form, "wp_ContactDetails_Add"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtName"), TextBox).Text = ls_Name
                       Click(dlg, "btnOK")
                   End Sub)
            Assert.Equal(ls_Name, CStr(clsDataStore.Access.GetSingleValue("SELECT lConName FROM LeadContact WHERE enqID = @id", {New SqlClient.SqlParameter("@id", ll_enqID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_AddsAProductToASavedLead()
        Session.Login()
        Dim ls_Name As String = "Pump " & Guid.NewGuid().ToString("N").Substring(0, 8)
        clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, prodPrice, ProdIsActive) VALUES (@name, 10, 1)", {New SqlClient.SqlParameter("@name", ls_Name)})
        Dim ll_enqID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount) VALUES (@name, 1, GETDATE(), 0)", {New SqlClient.SqlParameter("@name", ls_Name)})
        Dim lo_Form As New frmLeadDetails With {.pEnquiyID = ll_enqID, .pCallingFrm = "Organization"}
        Try
            Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
            Ui.Run(Sub() Invoke(lo_Form, "wp_AddProductDetail"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Combo = DirectCast(Member(dlg, "cboProduct"), ComboBox)
                       lo_Combo.SelectedIndex = lo_Combo.FindStringExact(ls_Name)
                       DirectCast(Member(dlg, "txtQty"), TextBox).Text = "3"
                       DirectCast(Member(dlg, "txtRate"), TextBox).Text = "10"
                       Click(dlg, "btnOK")
                   End Sub)
            Assert.Equal(30D, CDec(clsDataStore.Access.GetSingleValue("SELECT epAmount FROM EnquiryProduct WHERE enqID = @id", {New SqlClient.SqlParameter("@id", ll_enqID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProductDialog_WithoutAProduct_IsRefused()
        Session.Login()
        Dim lo_Dialog As New frmEnquiryProductDetail With {.StaticID = 0, .EnquiryProdDetail = New DataTable()}
        Try
            Ui.Run(Sub() lo_Dialog.Show(), DialogResult.OK)
            Assert.Contains("QuotationTracker|Please select a product", Ui.Run(Sub() Click(lo_Dialog, "btnOK"), DialogResult.OK))
        Finally
            lo_Dialog.Close()
        End Try
    End Sub

End Class
