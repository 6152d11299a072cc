' Customers with contact persons, employees with login, teams, profile rights, activation
' and deactivation, force logout.
Public Class PeopleTests

    <Fact>
    Public Sub Customer_WithAContactPerson_IsSaved_AndADuplicateIsRefused()
        ' The form is closed in Finally whichever assertion fails, and the designation row is
        ' seeded before anything is typed.
        Dim lo_Form = OpenChild(New frmCustomer, 5)
        Dim ls_Name = NewName("Customer")
        Dim ls_Designation = NewName("Buyer")
        ' Seeds an active usrChild entry named after the new designation, so the text later typed
        ' into cboDesignation names an existing entry; the test never removes this row.
        DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (9, @p0, 1)", ls_Designation)
        Try
            SetText(lo_Form, "txtCusName", ls_Name)
            ' The contact dialog is opened by calling its menu handler directly; the callback
            ' fills name, mobile and designation and confirms with btnOk, and the later customer
            ' save must write that contact too.
            Ui.Run(Sub() Invoke(lo_Form, "tsmiCusConAdd_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       SetText(dlg, "txtCPDName", "Asha Rao")
                       SetText(dlg, "txtCPMobNo", "98450")
                       DirectCast(Member(dlg, "cboDesignation"), ComboBox).Text = ls_Designation
                       Click(dlg, "btnOk")
                   End Sub)
            Assert.Contains("QuotationTracker|Customer Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' The new customer's key is read back by its unique name, and the contact's
            ' designation is then checked under that key, so the header and the contact both come
            ' from the one save.
            Dim ll_ID = CLng(DbValue("SELECT cusID FROM Customer WHERE cusName = @p0", ls_Name))
            Assert.Equal(ls_Designation, CStr(DbValue("SELECT cConDesignation FROM CustomerContact WHERE cusID = @p0 AND cConName = 'Asha Rao'", ll_ID)))
            ' The same name is typed again and saved a second time; that save must be refused with
            ' "Duplicate Customer" on txtCusName instead of writing a second row.
            SetText(lo_Form, "txtCusName", ls_Name)
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Assert.Equal("Duplicate Customer", ErrorOn(lo_Form, "errProvider", "txtCusName"))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Customer_UsedInALead_IsNotDeleted()
        Dim lo_Form = OpenChild(New frmCustomer)
        ' The customer is inserted straight into the database, and an Enquiry row then refers to
        ' it through cusID, so the delete below meets a customer that is still in use.
        Dim ll_ID = DbInsert("INSERT INTO Customer (cusName, cusIsActive) VALUES (@p0, 1)", NewName("Customer"))
        DbInsert("INSERT INTO Enquiry (enqName, empID, enqDate, cusID) VALUES (@p0, 1, GETDATE(), @p1)", NewName("Lead"), ll_ID)
        Try
            ' The search panel is opened and all customers are listed before the pick; ClickRow
            ' must find the inserted key in grdCustomer, or the test fails before any delete.
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnSearchAll1"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdCustomer", "cusID", ll_ID))
            ' DialogResult.Yes answers the delete confirmation; the refusal is matched only by its
            ' start.
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes), Function(m) m.StartsWith("QuotationTracker|Could not delete Customer"))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Customer_List_ShowsTheCustomerTypeAndTheRegion()
        Session.Login()
        Dim ls_Type = NewName("Type")
        Dim ls_Region = NewName("Region")
        ' A type entry and a region entry are seeded in usrChild, and the customer points at both
        ' through cusType_usrcID and cusRegion_usrcID; the grid must show their names rather than
        ' the keys.
        Dim ll_Type = DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (1, @p0, 1)", ls_Type)
        Dim ll_Region = DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (8, @p0, 1)", ls_Region)
        Dim ll_ID = DbInsert("INSERT INTO Customer (cusName, cusIsActive, cusType_usrcID, cusRegion_usrcID) VALUES (@p0, 1, @p1, @p2)", NewName("Customer"), ll_Type, ll_Region)
        ' The form opens only after the rows exist and no search is run, so the list filled when
        ' the form loads must already hold the new customer.
        Dim lo_Form = OpenChild(New frmCustomer)
        Try
            ' First throws when no row carries the new cusID, which fails the test just as a
            ' missing customer would.
            Dim lo_Row = DirectCast(Member(lo_Form, "grdCustomer"), DataGridView).Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("cusID").Value) = ll_ID)
            Assert.Equal(ls_Type, CStr(lo_Row.Cells("Customer Type").Value))
            Assert.Equal(ls_Region, CStr(lo_Row.Cells("Region").Value))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Employee_New_IsRefusedByTheLicence()
        Dim lo_Form = OpenChild(New frmEmployee)
        Dim ls_Name = NewName("Employee")
        Try
            SetText(lo_Form, "txtName", ls_Name)
            ' The login is the name with its spaces removed, e.g. "Employee ab" becomes
            ' "Employeeab".
            SetText(lo_Form, "txtLogin", ls_Name.Replace(" ", ""))
            SetText(lo_Form, "txtPassword", "pw")
            DirectCast(Member(lo_Form, "cboProfile"), ComboBox).SelectedIndex = 0
            Assert.Contains("QuotationTracker|You have exceeded the maximum user limit." & vbNewLine & " Kindly deactivate current employee.",
                            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' No Employee row may exist under the name, showing that the refusal comes before any
            ' insert.
            Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM Employee WHERE empName = @p0", ls_Name)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Employee_AdminIsNotDeleted()
        Dim lo_Form = OpenChild(New frmEmployee)
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnShowAll"), DialogResult.OK)
            ' empID 1 is the row whose deletion must be refused with the Admin message.
            Assert.True(ClickRow(lo_Form, "grdEmployee", "empID", 1))
            Assert.Contains("QuotationTracker|User Admin can not be deleted", Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Employee_ActivationIsRefusedByTheLicence_AndDeactivationWorks()
        Dim lo_Form = OpenChild(New frmEmployee)
        ' The employee is inserted directly rather than through the form, which refuses new
        ' employees as the test above shows, so there is one to deactivate and then try to
        ' reactivate.
        Dim ll_Emp = DbInsert("INSERT INTO Employee (empName, empIsActive, profID) VALUES (@p0, 1, 1)", NewName("Employee"))
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnShowAll"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdEmployee", "empID", ll_Emp))
            ' Deactivation through the menu handler must report success and also clear
            ' empIsActive, which the next line reads back.
            Assert.Contains("QuotationTracker|Selected Employee Deactivated", Ui.Run(Sub() Invoke(lo_Form, "tsmiDeactivateUsers_Click", Nothing, EventArgs.Empty), DialogResult.OK))
            Assert.False(CBool(DbValue("SELECT empIsActive FROM Employee WHERE empID = @p0", ll_Emp)))
            Dim lo_Msgs = Ui.Run(Sub() Invoke(lo_Form, "tsmiActivateUsers_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_List = DirectCast(Member(dlg, "clbEmployee"), CheckedListBox)
                       ' Ticks the last entry of the checked list, so the test depends on the
                       ' order in which clbEmployee lists its entries.
                       lo_List.SetItemChecked(lo_List.Items.Count - 1, True)
                       ' BeginInvoke queues the save and the close to run after the callback
                       ' returns, on the dialog's thread; setting DialogResult to Cancel closes
                       ' the dialog after the save click returns.
                       dlg.BeginInvoke(Sub()
                                           Click(dlg, "tsbSave")
                                           dlg.DialogResult = DialogResult.Cancel
                                       End Sub)
                   End Sub)
            ' The refusal names the licence limit, and empIsActive must still be false afterwards,
            ' so a refused activation leaves the row untouched.
            Assert.Contains(lo_Msgs, Function(m) m.StartsWith("QuotationTracker|You have reached the maximum limit of 0 user license"))
            Assert.False(CBool(DbValue("SELECT empIsActive FROM Employee WHERE empID = @p0", ll_Emp)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Team_WithAMemberABrandAndAProduct_IsSaved()
        Dim lo_Form = OpenChild(New frmTeam, 5)
        Dim ls_Name = NewName("Team")
        Dim ls_Member = NewName("Member")
        ' The member, brand and product are all inserted after the form has opened.
        Dim ll_Member = DbInsert("INSERT INTO Employee (empName, empIsActive, profID) VALUES (@p0, 1, 1)", ls_Member)
        Dim ll_Brand = DbInsert("INSERT INTO Brand (bndName, bndIsActive) VALUES (@p0, 1)", NewName("Brand"))
        Dim ll_Prod = DbInsert("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (@p0, 1, 1)", NewName("Product"))
        Try
            ' The employee refresh handler runs before the member dialog opens, since the member
            ' was inserted only after the form opened.
            Ui.Run(Sub() Invoke(lo_Form, "btnEmployeeRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            SetText(lo_Form, "txtTeamName", ls_Name)
            ' The owner is chosen by value as empID 1, passed as a Long.
            DirectCast(Member(lo_Form, "cboOwner"), ComboBox).SelectedValue = 1L
            Ui.Run(Sub() Invoke(lo_Form, "tsmAdd_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "cboTeamMember"), ComboBox).SelectedValue = CLng(ll_Member)
                       Click(dlg, "btnOk")
                   End Sub)
            Ui.Run(Sub() Invoke(lo_Form, "tsmiTeamBrandAdd_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "cboBrands"), ComboBox).SelectedValue = CLng(ll_Brand)
                       Click(dlg, "btnOk")
                   End Sub)
            Ui.Run(Sub() Invoke(lo_Form, "tsmiTeamProductAdd_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "cboProducts"), ComboBox).SelectedValue = CLng(ll_Prod)
                       Click(dlg, "btnOk")
                   End Sub)
            ' A single save must write the team together with its member, brand and product; each
            ' link table is then read by the new tID and must return the seeded key.
            Assert.Contains("QuotationTracker|Team Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Dim ll_Team = CLng(DbValue("SELECT tID FROM Team WHERE tName = @p0", ls_Name))
            Assert.Equal(ll_Member, CLng(DbValue("SELECT empID FROM TeamEmployee WHERE tID = @p0", ll_Team)))
            Assert.Equal(ll_Brand, CLng(DbValue("SELECT bndID FROM TeamBrands WHERE tID = @p0", ll_Team)))
            Assert.Equal(ll_Prod, CLng(DbValue("SELECT prodID FROM TeamProducts WHERE tID = @p0", ll_Team)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Team_Deleted_TakesItsBrandsAndProductsAlong()
        Dim lo_Form = OpenChild(New frmTeam, 5)
        ' The team and its TeamBrands and TeamProducts links are seeded in the database rather
        ' than through the form, so only the delete path is exercised.
        Dim ll_Team = DbInsert("INSERT INTO Team (tName, empID, tIsActive) VALUES (@p0, 1, 1)", NewName("Team"))
        Dim ll_Brand = DbInsert("INSERT INTO Brand (bndName, bndIsActive) VALUES (@p0, 1)", NewName("Brand"))
        Dim ll_Prod = DbInsert("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (@p0, 1, 1)", NewName("Product"))
        DbInsert("INSERT INTO TeamBrands (bndID, tID) VALUES (@p0, @p1)", ll_Brand, ll_Team)
        DbInsert("INSERT INTO TeamProducts (prodID, tID) VALUES (@p0, @p1)", ll_Prod, ll_Team)
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnSearchAll"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdTeam", "tID", ll_Team))
            ' Only the end of the success message is matched; both link tables must then be empty
            ' for that tID, so deleting a team also removes its brand and product links.
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes), Function(m) m.EndsWith("|Team Deleted."))
            Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM TeamBrands WHERE tID = @p0", ll_Team)))
            Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM TeamProducts WHERE tID = @p0", ll_Team)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProfileRights_NewProfileIsSaved_AndAMappedOneIsNotDeleted()
        Dim lo_Form = OpenChild(New frmProfileRights)
        ' NewName's result is cut to its first ten characters, and that cut name is both what is
        ' typed and what the Profile lookup queries.
        Dim ls_Name = NewName("P").Substring(0, 10)
        Try
            SetText(lo_Form, "txtProfile", ls_Name)
            ' Ticking chkView must lead to at least one ProfileRights row with prCanView = 1 for
            ' the new profile.
            DirectCast(Member(lo_Form, "chkView"), CheckBox).Checked = True
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.StartsWith("QuotationTracker|Profile Saved"))
            Dim ll_Prof = CLng(DbValue("SELECT profID FROM Profile WHERE profName = @p0", ls_Name))
            Assert.True(CInt(DbValue("SELECT COUNT(*) FROM ProfileRights WHERE profID = @p0 AND prCanView = 1", ll_Prof)) > 0)
            ' profID 1 is then picked in the profile grid, and deleting it must be refused because
            ' users are mapped to it.
            Assert.True(ClickRow(lo_Form, "grdProfileName", "profID", 1))
            Assert.Contains("QuotationTracker|This profile cannot be deleted since it has been mapped to User(s).", Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ForceLogout_ClearsTheTickedSession()
        Session.Login()
        ' The extra employee starts with the session value 'S1', which the force logout must
        ' blank.
        Dim ll_Emp = DbInsert("INSERT INTO Employee (empName, empIsActive, profID, usrSessionID) VALUES (@p0, 1, 1, 'S1')", NewName("Employee"))
        Dim lo_Form = OpenChild(New frmForceLogin)
        Try
            Dim lo_Grid = DirectCast(Member(lo_Form, "grdforcelogin"), DataGridView)
            ' Locates the inserted employee's row by empId; First fails the test if the grid was
            ' not filled with it.
            Dim lo_Row = lo_Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("empId").Value) = ll_Emp)
            lo_Row.Cells("Islogout").Value = True
            ' EndEdit commits the ticked Islogout cell, so the save reads the new value and not a
            ' pending edit.
            lo_Grid.EndEdit()
            Ui.Run(Sub() Click(lo_Form, "tsbSave"), DialogResult.OK)
            Assert.Equal("", CStr(DbValue("SELECT usrSessionID FROM Employee WHERE empID = @p0", ll_Emp)))
            ' The untouched empID 1 row must keep a non-empty session, showing that only ticked
            ' rows are cleared.
            Assert.NotEqual("", CStr(DbValue("SELECT usrSessionID FROM Employee WHERE empID = 1")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

End Class
