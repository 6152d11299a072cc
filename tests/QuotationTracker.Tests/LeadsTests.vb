' Leads (frmNewEnquiry, frmLeadDetails and the dialogs they open).
Public Class LeadsTests

    ''' <summary>Opens the lead screen in a scope the way the main menu does (slot + CallingFrm, MDI child).</summary>
    Friend Shared Function OpenLeads(ByVal scope As String, Optional ByVal edition As Long = 3) As frmNewEnquiry
        Session.Login()
        ' lg_Edition is shared and never restored, so each test that depends on it sets it again.
        modLogin.lg_Edition = edition ' 3 is the edition frmWelcome sets; other tests change it
        Dim lo_Form As New frmNewEnquiry With {.CallingFrm = scope}
        ' The shared slot still points at this form after it closes, until the next caller
        ' overwrites it.
        ObjectForm.ObjFrmNewEnquiry_Org = lo_Form
        lo_Form.MdiParent = BasCommon.ow_Main
        Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
        Return lo_Form
    End Function

    <Fact>
    Public Sub NewLead_WithAContact_IsSaved()
        Dim lo_Form = OpenLeads("Organization")
        ' The name is made unique because the database keeps rows between runs, and the lead is
        ' later found again only by enqName.
        Dim ls_Name As String = "Lead " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            ' The lambda fills the contact dialog and presses OK. The contact is typed before the
            ' lead itself has a name or exists in the database.
            Ui.Run(Sub() Invoke(lo_Form, "wp_AddContactDetails"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtName"), TextBox).Text = ls_Name & " contact"
                       Click(dlg, "btnOK")
                   End Sub)
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ls_Name
            ' Any employee will do, because no assertion looks at who the lead is assigned to.
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedIndex = 0
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' Only the prefix is matched, since the lead number in the rest of the text differs on
            ' every run.
            Assert.Contains(lo_Msgs, Function(m) m.StartsWith("QuotationTracker|New Lead no. "))
            Dim ll_enqID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT enqID FROM Enquiry WHERE enqName = @name", {New SqlClient.SqlParameter("@name", ls_Name)}))
            ' The contact is found under the new lead's enqID, which shows that a contact held by
            ' the form before the first save is written together with the lead.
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
            ' A missing name is reported through the screen's ErrorProvider on txtName, so the
            ' test reads that error text.
            Assert.Equal("Enter a Name", DirectCast(Member(lo_Form, "ErrNewEnquiry"), ErrorProvider).GetError(DirectCast(Member(lo_Form, "txtName"), Control)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_AddsAContactToASavedLead()
        Session.Login()
        Dim ls_Name As String = "Contact " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The value InsertStatement returns is used as the new enqID, so the form below opens a
        ' lead that already exists.
        Dim ll_enqID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@name, 1, GETDATE())", {New SqlClient.SqlParameter("@name", ls_Name)})
        ' pEnquiyID is the form's own property name.
        Dim lo_Form As New frmLeadDetails With {.pEnquiyID = ll_enqID, .pCallingFrm = "Organization"}
        Try
            Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
            Ui.Run(Sub() Invoke(lo_Form, "wp_ContactDetails_Add"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtName"), TextBox).Text = ls_Name
                       Click(dlg, "btnOK")
                   End Sub)
            ' No save button is pressed: on an already saved lead the contact is expected in
            ' LeadContact as soon as the dialog's OK is clicked.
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
        ' The lead reuses the product's unique name only so both rows are easy to tell apart from
        ' other runs.
        Dim ll_enqID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount) VALUES (@name, 1, GETDATE(), 0)", {New SqlClient.SqlParameter("@name", ls_Name)})
        Dim lo_Form As New frmLeadDetails With {.pEnquiyID = ll_enqID, .pCallingFrm = "Organization"}
        Try
            Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
            Ui.Run(Sub() Invoke(lo_Form, "wp_AddProductDetail"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Combo = DirectCast(Member(dlg, "cboProduct"), ComboBox)
                       ' FindStringExact gives -1 when no item matches, which would leave no
                       ' product selected.
                       lo_Combo.SelectedIndex = lo_Combo.FindStringExact(ls_Name)
                       DirectCast(Member(dlg, "txtQty"), TextBox).Text = "3"
                       DirectCast(Member(dlg, "txtRate"), TextBox).Text = "10"
                       Click(dlg, "btnOK")
                   End Sub)
            ' Quantity 3 at rate 10 is expected to be stored as an epAmount of 30.
            Assert.Equal(30D, CDec(clsDataStore.Access.GetSingleValue("SELECT epAmount FROM EnquiryProduct WHERE enqID = @id", {New SqlClient.SqlParameter("@id", ll_enqID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProductDialog_WithoutAProduct_IsRefused()
        Session.Login()
        ' No product is ever chosen in this dialog, so pressing OK must be refused with a message.
        Dim lo_Dialog As New frmEnquiryProductDetail With {.StaticID = 0, .EnquiryProdDetail = New DataTable()}
        Try
            Ui.Run(Sub() lo_Dialog.Show(), DialogResult.OK)
            Assert.Contains("QuotationTracker|Please select a product", Ui.Run(Sub() Click(lo_Dialog, "btnOK"), DialogResult.OK))
        Finally
            lo_Dialog.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Shortens the many SqlParameter constructions below.
    ''' </summary>
    Private Shared Function P(ByVal ps_Name As String, ByVal po_Value As Object) As SqlClient.SqlParameter
        Return New SqlClient.SqlParameter(ps_Name, po_Value)
    End Function

    Private Shared Function Unique(ByVal ps_Prefix As String) As String
        ' Gives the prefix, a space and the first eight hex digits of a new GUID, such as "Edit"
        ' followed by eight characters.
        Return ps_Prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>An open lead of the admin, as the lead screen writes it.</summary>
    Private Shared Function SavedLead(ByVal ps_Name As String, Optional ByVal pl_Status As Long = 0) As Long
        Session.Login()
        ' The date is two days back and the time is a fixed text. The status defaults to 0, and
        ' callers pass 1 for a won lead.
        Return clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, tID, enqDate, enqTime, enqAmount, enqStatus_syscID) VALUES (@name, 1, 0, @date, '10:30 AM', 0, @status)",
            {P("@name", ps_Name), P("@date", Today.AddDays(-2)), P("@status", pl_Status)})
    End Function

    ''' <summary>Loads a lead into the lead screen by its number, as typing it and pressing Enter does.</summary>
    Private Shared Sub LoadByNumber(ByVal po_Form As frmNewEnquiry, ByVal pl_enqID As Long)
        Dim lo_No = DirectCast(Member(po_Form, "txtEnquiryNo"), TextBox)
        lo_No.Text = CStr(pl_enqID)
        ' ChrW(13) is the Enter key. Loading is expected to show no message at all.
        Assert.Empty(Ui.Run(Sub() Invoke(po_Form, "txtEnquiryNo_KeyPress", lo_No, New KeyPressEventArgs(ChrW(13))), DialogResult.OK))
    End Sub

    ''' <summary>Opens the lead details as the follow-up screen's View does.</summary>
    Private Shared Function OpenDetails(ByVal pl_enqID As Long) As frmLeadDetails
        ' The edition stays at 5 after this returns, and later tests set their own.
        modLogin.lg_Edition = 5 ' the edition that shows the change buttons of the lead's fields
        Dim lo_Form As New frmLeadDetails With {.pEnquiyID = pl_enqID, .pCallingFrm = "Organization"}
        Ui.Run(Sub() lo_Form.Show(), DialogResult.OK)
        Return lo_Form
    End Function

    ''' <summary>Presses a dialog's button once the dialog handler has returned.</summary>
    Private Shared Sub Later(ByVal po_Dialog As Form, ByVal ps_Button As String)
        ' BeginInvoke queues the click on the dialog's thread instead of running it inside the
        ' handler that is still executing.
        po_Dialog.BeginInvoke(New Action(Sub() Click(po_Dialog, ps_Button)))
    End Sub

    <Fact>
    Public Sub SavedLead_IsEdited()
        Dim ls_Name = Unique("Edit")
        Dim ll_ID = SavedLead(ls_Name)
        Dim lo_Form = OpenLeads("Organization")
        Try
            LoadByNumber(lo_Form, ll_ID)
            Dim lo_Name = DirectCast(Member(lo_Form, "txtName"), TextBox)
            Assert.Equal(ls_Name, lo_Name.Text)
            lo_Name.Text = ls_Name & " edited"
            ' "Lead Saved." is the update text, as opposed to the "New Lead no." text a fresh
            ' insert gives, so this also proves the loaded lead was updated and no new one was
            ' added.
            Assert.Contains("QuotationTracker|Lead Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Assert.Equal(ls_Name & " edited", CStr(clsDataStore.Access.GetSingleValue("SELECT enqName FROM Enquiry WHERE enqID = @id", {P("@id", ll_ID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadList_SearchByName_ShowsTheLead()
        Dim ls_Name = Unique("Find")
        Dim ll_ID = SavedLead(ls_Name)
        Dim lo_Form = OpenLeads("Organization")
        Try
            DirectCast(Member(lo_Form, "txtSName"), TextBox).Text = ls_Name
            ' The show-search button is pressed before the search button, in one call. btnSerach
            ' is the control's own name.
            Assert.Empty(Ui.Run(Sub()
                                    Click(lo_Form, "btnShowSearch")
                                    Click(lo_Form, "btnSerach")
                                End Sub, DialogResult.OK))
            Dim lo_Grid = DirectCast(Member(lo_Form, "grdNewEnquiry"), DataGridView)
            ' Exactly one row must come back, holding this lead's ID in its first cell, so the
            ' name filter has to narrow the list to the unique name.
            Assert.Equal({ll_ID}, lo_Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value).ToArray())
            Assert.Equal(ll_ID, CLng(lo_Grid(0, 0).Value))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewLead_LinkedToACustomer_IsSavedWithIt()
        Dim ls_Name = Unique("Linked")
        Session.Login()
        Dim ll_cusID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, cusAddress, cusIsActive) VALUES (@name, 'Main Road', @on)", {P("@name", ls_Name), P("@on", True)})
        Dim lo_Form = OpenLeads("Organization")
        Try
            Ui.Run(Sub() Click(lo_Form, "btnCustOpen"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Grid = DirectCast(Member(dlg, "grdCustomer"), DataGridView)
                       ' First throws if the new customer is missing from the grid, which fails
                       ' the test early.
                       Dim lo_Row = lo_Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("cusID").Value) = ll_cusID)
                       lo_Grid.CurrentCell = lo_Row.Cells("cusName")
                       ' Setting CurrentCell does not raise CellClick, so the handler is called by
                       ' hand to pick the customer.
                       Invoke(dlg, "grdCustomer_CellClick", lo_Grid, New DataGridViewCellEventArgs(lo_Grid.CurrentCell.ColumnIndex, lo_Row.Index))
                       Later(dlg, "btnSave")
                   End Sub)
            ' Choosing the customer is expected to copy its name into the lead's name field.
            Assert.Equal(ls_Name, DirectCast(Member(lo_Form, "txtName"), TextBox).Text)
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedIndex = 0
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' The saved lead must carry the chosen customer's cusID.
            Assert.Equal(ll_cusID, CLng(clsDataStore.Access.GetSingleValue("SELECT cusID FROM Enquiry WHERE enqName = @name", {P("@name", ls_Name)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WonLeadPrint_OpensTheReportForTheLead()
        Dim ll_ID = SavedLead(Unique("Print"), 1) ' won: the won-lead print is offered for won leads
        Dim lo_Form = OpenLeads("Organization")
        Try
            LoadByNumber(lo_Form, ll_ID)
            ' The edition is changed only after the lead is loaded, and before the print menu item
            ' is clicked.
            modLogin.lg_Edition = 5 ' the edition whose won-lead report the print menu names
            Dim lo_Report As frmReport = Nothing
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "tsmiWonPlainPaper"), DialogResult.OK,
                   Sub(dlg)
                       ' TryCast yields Nothing for any other dialog, and the NotNull check below
                       ' then fails.
                       lo_Report = TryCast(dlg, frmReport)
                       dlg.Close()
                   End Sub)
            Assert.Empty(lo_Msgs)
            Assert.NotNull(lo_Report)
            Assert.Equal("Won_Lead_Ent_SQL.rpt", lo_Report.ReportName)
            ' For a lead ID of 42 the expected formula is "{Enquiry.enqID}=42".
            Assert.Equal("{Enquiry.enqID}=" & ll_ID, lo_Report.SelectionFormula)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_ChangesTheClosureDate()
        Dim ll_ID = SavedLead(Unique("Closure"))
        Dim lo_Form = OpenDetails(ll_ID)
        Try
            ' The click handler is called directly with no sender. No message may appear while the
            ' date is changed.
            Assert.Empty(Ui.Run(Sub() Invoke(lo_Form, "btnTentClosureDate_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "dtpClosureDate"), DateTimePicker).Value = Today.AddDays(20)
                       Later(dlg, "btnSave")
                   End Sub))
            ' .Date drops any time part of the stored value before it is compared with the day 20
            ' days ahead.
            Assert.Equal(Today.AddDays(20), CDate(clsDataStore.Access.GetSingleValue("SELECT enqClosureDate FROM Enquiry WHERE enqID = @id", {P("@id", ll_ID)})).Date)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_ChangesTheLeadType()
        Dim ll_ID = SavedLead(Unique("Type"))
        ' The new type is a usrChild row under the EnquiryType parent, so the type dialog can
        ' offer it by its ID.
        Dim ll_TypeID As Long = clsDataStore.Access.InsertStatement("INSERT INTO usrChild (usrcName, usrcIsActive, usrpID) VALUES (@name, @on, @type)",
            {P("@name", Unique("Type")), P("@on", True), P("@type", CLng(modLogin.eUsrParent.EnquiryType))})
        Dim lo_Form = OpenDetails(ll_ID)
        Try
            Assert.Empty(Ui.Run(Sub() Invoke(lo_Form, "btnEnquiryType_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "cboEnquiryType"), ComboBox).SelectedValue = ll_TypeID
                       Later(dlg, "btnSave")
                   End Sub))
            Assert.Equal(ll_TypeID, CLng(clsDataStore.Access.GetSingleValue("SELECT enqType_usrcID FROM Enquiry WHERE enqID = @id", {P("@id", ll_ID)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeadDetails_QuotationView_InEdition5_OpensTheEnterpriseReport()
        Dim ll_ID = SavedLead(Unique("QView"))
        ' The quotation is tied to the lead through enqID, so it shows up in the details screen's
        ' quotation grid.
        Dim ll_qhID As Long = clsDataStore.Access.InsertStatement("INSERT INTO QuotationHeader (qhName, empID, tID, enqID, qhDate, qhNetAmount, qhNo) VALUES (@n, 1, 0, @enq, GETDATE(), 10, 1)",
            {P("@n", Unique("QView")), P("@enq", ll_ID)})
        Dim lo_Form = OpenDetails(ll_ID)
        Try
            Dim lo_Grid = DirectCast(Member(lo_Form, "grdQuotation"), DataGridView)
            lo_Grid.CurrentCell = lo_Grid(1, 0)
            ' The current cell is set and CellClick is raised by hand, so the view below works on
            ' the quotation in row 0.
            Invoke(lo_Form, "grdQuotation_CellClick", lo_Grid, New DataGridViewCellEventArgs(1, 0))
            Dim lo_Report As frmReport = Nothing
            Ui.Run(Sub() Invoke(lo_Form, "tsmQuoView_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       lo_Report = TryCast(dlg, frmReport)
                       dlg.Close()
                   End Sub)
            Assert.NotNull(lo_Report)
            ' Edition 5, set by OpenDetails, is expected to pick this report for the quotation.
            Assert.Equal("Quote_Ent_SQL.rpt", lo_Report.ReportName)
            ' The formula must name this quotation's qhID, not the lead's ID.
            Assert.Equal("{QuotationHeader.qhId}=" & ll_qhID, lo_Report.SelectionFormula)
        Finally
            lo_Form.Close()
        End Try
    End Sub


    <Fact>
    Public Sub NewLead_WithALink_IsSavedWithIt()
        Dim ls_Name = Unique("Link")
        Dim lo_Form = OpenLeads("Organization")
        Try
            Ui.Run(Sub() Invoke(lo_Form, "btnAddLink_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtLink"), TextBox).Text = "http://localhost/offers/" & ls_Name.Replace(" ", "_")
                       ' The dialog's OK is pressed only after the handler returns, through Later.
                       Later(dlg, "btnOK")
                   End Sub)
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ls_Name
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedIndex = 0
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' Only the part of the link after its last slash is expected in elFileName, so the
            ' name with underscores for spaces must match it.
            Assert.Equal(ls_Name.Replace(" ", "_"), CStr(clsDataStore.Access.GetSingleValue("SELECT elFileName FROM EnquiryLink INNER JOIN Enquiry ON Enquiry.enqID = EnquiryLink.enqID WHERE enqName = @name", {P("@name", ls_Name)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewLead_ProductsPastedFromTheClipboard_AreSaved()
        Dim ls_Name = Unique("Paste")
        Session.Login()
        clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, prodPrice, ProdIsActive) VALUES (@name, 5, @on)", {P("@name", ls_Name), P("@on", True)})
        Dim lo_Form = OpenLeads("Organization")
        Try
            ' Rows as a spreadsheet copies them: the header the screen hands out, then tab-separated cells.
            Clipboard.SetText("Product" & vbTab & "Brand" & vbTab & "Model" & vbTab & "Qty" & vbTab & "Rate" & vbTab & "Description" & vbCrLf &
                              ls_Name & vbTab & "" & vbTab & "M1" & vbTab & "4" & vbTab & "5" & vbTab & "pasted" & vbCrLf)
            ' One pasted row gives a count of 1 in the message. "sucessfully" is spelled as the
            ' screen writes it.
            Assert.Equal({"QuotationTracker|1 products added sucessfully."}, Ui.Run(Sub() Click(lo_Form, "tsmProdcutBulkAddExcelPaste"), DialogResult.OK))
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ls_Name
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedIndex = 0
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' Quantity 4 at rate 5 is expected to be saved as an epAmount of 20.
            Assert.Equal(20D, CDec(clsDataStore.Access.GetSingleValue("SELECT epAmount FROM EnquiryProduct INNER JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID WHERE enqName = @name", {P("@name", ls_Name)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewLead_WithAnAttachment_StoresTheFile()
        Dim ls_Name = Unique("Attach")
        ' A fresh folder serves as the attachment store. The source file sits directly in the temp
        ' folder, outside it.
        Dim ls_Dir = IO.Path.Combine(IO.Path.GetTempPath(), "qt_att_" & Guid.NewGuid().ToString("N"))
        Dim ls_File = IO.Path.Combine(IO.Path.GetTempPath(), ls_Name.Replace(" ", "_") & ".txt")
        IO.Directory.CreateDirectory(ls_Dir)
        IO.File.WriteAllText(ls_File, "offer")
        Session.Login()
        ' The attachment folder setting points at a local folder, as the Control Panel writes it.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @dir, sscNumber1 = 5, sscNumber2 = 100, sscNumber3 = 0, sscYesNo1 = @on WHERE sscID = 2",
            {P("@dir", ls_Dir), P("@on", True)})
        ' A team with one member, as the Team screen writes it.
        Dim ll_Emp As Long = clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive, empAssignLeads, profID) VALUES (@name, @on, @on, 1)", {P("@name", ls_Name), P("@on", True)})
        Dim ll_Team As Long = clsDataStore.Access.InsertStatement("INSERT INTO Team (tName, empID, tCreatedDate, tRemarks, tIsActive, tType_usrcID, tShowAllProduct, tShowAllBrand) VALUES (@name, 1, @date, '', @on, 0, @on, @on)",
            {P("@name", ls_Name), P("@date", Today), P("@on", True)})
        clsDataStore.Access.InsertStatement("INSERT INTO TeamEmployee (tID, empID) VALUES (@team, @emp)", {P("@team", ll_Team), P("@emp", ll_Emp)})
        ' Edition 5 is passed so the attachment button is available.
        Dim lo_Form = OpenLeads("Organization", 5) ' attachments are offered in editions 5 and 7
        Try
            Assert.Empty(Ui.Run(Sub() Invoke(lo_Form, "btnAddFile_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtFileName"), TextBox).Text = ls_File
                       Later(dlg, "btnOK")
                   End Sub))
            DirectCast(Member(lo_Form, "txtName"), TextBox).Text = ls_Name
            Dim lo_Team = DirectCast(Member(lo_Form, "cboTeam"), ComboBox)
            lo_Team.SelectedValue = ll_Team
            ' Setting SelectedValue does not raise SelectionChangeCommitted, so the handler is
            ' called by hand before the employee is picked.
            Invoke(lo_Form, "cboTeam_SelectionChangeCommitted", lo_Team, EventArgs.Empty)
            ' The employee is chosen by value once the team change has been handled, because it is
            ' the team's only member.
            DirectCast(Member(lo_Form, "cboEmpAssignedTo"), ComboBox).SelectedValue = ll_Emp
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.StartsWith("QuotationTracker|New Lead no. "))
            Dim ll_ID As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT enqID FROM Enquiry WHERE enqName = @name", {P("@name", ls_Name)}))
            ' Only the bare file name is stored for the attachment, not its full path.
            Assert.Equal(IO.Path.GetFileName(ls_File), CStr(clsDataStore.Access.GetSingleValue("SELECT eaFileName FROM EnquiryAttachment WHERE enqID = @id", {P("@id", ll_ID)})))
            ' The file must turn up exactly once somewhere under the attachment folder, subfolders
            ' included.
            Assert.Single(IO.Directory.GetFiles(ls_Dir, IO.Path.GetFileName(ls_File), IO.SearchOption.AllDirectories))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerLink_SearchByName_InEdition7_ShowsTheCustomer()
        Dim ls_Name = Unique("Seek")
        Session.Login()
        Dim ll_cusID As Long = clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, cusAddress, cusIsActive) VALUES (@name, 'Main Road', @on)", {P("@name", ls_Name), P("@on", True)})
        ' A second active customer is added so that the search has something to leave out.
        clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, cusAddress, cusIsActive) VALUES (@name, 'Main Road', @on)", {P("@name", Unique("Other")), P("@on", True)})
        Dim lo_Form = OpenLeads("Organization", 7)
        Dim lo_Found As Object() = Nothing
        Try
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnCustOpen"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtSearchCustomer"), TextBox).Text = ls_Name
                       ' The search, the reading of the grid and the closing are queued through
                       ' BeginInvoke, so they run after the handler has returned.
                       dlg.BeginInvoke(New Action(Sub()
                                                      Invoke(dlg, "btnSearchCus_Click", Nothing, EventArgs.Empty)
                                                      lo_Found = DirectCast(Member(dlg, "grdCustomer"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("cusID").Value).ToArray()
                                                      dlg.Close()
                                                  End Sub))
                   End Sub)
            Assert.Empty(lo_Msgs)
            ' Only the searched customer's ID may remain in the grid.
            Assert.Equal({ll_cusID}, lo_Found.Select(Function(v) CLng(v)).ToArray())
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OpenLeads_ShowAll_IgnoresATypedLeadNumber()
        ' The license object is created only if no earlier test has created it.
        If og_License Is Nothing Then BasCommon.gf_SetLicenseObject()
        Dim lo_Form = OpenChild(New frmEnquiryStatus With {.CallingFrm = "Organization"})
        Try
            ' The lead is saved after the screen has opened, so the list must be read again from
            ' the database to show it.
            Dim ll_ID = SavedLead(Unique("All"))
            ' "abc" cannot be a lead number. Showing all must disregard it without raising a
            ' message.
            DirectCast(Member(lo_Form, "txtSEnqNo"), TextBox).Text = "abc"
            Assert.Empty(Ui.Run(Sub() Invoke(lo_Form, "btnSearchAllEC_Click", Nothing, EventArgs.Empty), DialogResult.OK))
            Dim lo_Grid = DirectCast(Member(lo_Form, "grdOpenEnquiry"), DataGridView)
            ' Contains is used rather than an exact match because the database holds leads from
            ' other tests too.
            Assert.Contains(lo_Grid.Rows.Cast(Of DataGridViewRow)(), Function(r) CLng(r.Cells(0).Value) = ll_ID)
        Finally
            lo_Form.Close()
        End Try
    End Sub

End Class
