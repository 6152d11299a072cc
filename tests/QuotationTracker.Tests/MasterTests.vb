' The simple masters (brand, product, parameter, tax, terms, priority, lead stage, last numbers,
' encrypt, change password).
Public Class MasterTests

    ''' <summary>
    ''' Saves a brand through the form, then finds it again by its unique name and deletes it from
    ''' the grid. The NewName suffix keeps the name unmatched by brands that earlier runs left in
    ''' the table.
    ''' </summary>
    <Fact>
    Public Sub Brand_AddSearchAndDelete()
        Dim lo_Form = OpenChild(New frmBrand)
        Dim ls_Name = NewName("Brand")
        Try
            SetText(lo_Form, "txtbndName", ls_Name)
            Assert.Contains("QuotationTracker|Brand Saved", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' The key is read by the unique name. It is then used both to pick the grid row and to
            ' prove the delete reached the table.
            Dim ll_ID = CLng(DbValue("SELECT bndID FROM Brand WHERE bndName = @p0", ls_Name))
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            SetText(lo_Form, "txtSearchName", ls_Name)
            Ui.Run(Sub() Click(lo_Form, "btnSearch"), DialogResult.OK)
            ' Exactly one row shows that the search filtered by name. This also needs the grid to
            ' show no blank new-row line, because DataGridView counts that line in RowCount.
            Assert.Equal(1, DirectCast(Member(lo_Form, "grdBrand"), DataGridView).RowCount)
            Assert.True(ClickRow(lo_Form, "grdBrand", "bndID", ll_ID))
            ' DialogResult.Yes answers the delete confirmation. The COUNT below then checks the
            ' table itself, not just the grid.
            Assert.Contains("QuotationTracker|Brand Deleted", Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes))
            Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM Brand WHERE bndID = @p0", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Brand_UsedInATeam_IsNotDeleted()
        Dim lo_Form = OpenChild(New frmBrand)
        ' The brand is inserted after the form has opened, so it only appears once btnShowAll
        ' reloads the list. The TeamBrands row linking it is what the delete is expected to refuse
        ' on.
        Dim ll_ID = DbInsert("INSERT INTO Brand (bndName, bndIsActive) VALUES (@p0, 1)", NewName("Brand"))
        DbInsert("INSERT INTO TeamBrands (tID, bndID) VALUES (0, @p0)", ll_ID)
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnShowAll"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdBrand", "bndID", ll_ID))
            ' Only the start of the message is matched, so any text the form adds after "Could not
            ' delete Brand" still passes.
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes), Function(m) m.StartsWith("QuotationTracker|Could not delete Brand"))
            ' A count of 1 shows that the refusal left the database row in place.
            Assert.Equal(1, CInt(DbValue("SELECT COUNT(*) FROM Brand WHERE bndID = @p0", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Product_AddThenADuplicateNameIsRefused()
        Dim lo_Form = OpenChild(New frmProduct)
        Dim ls_Name = NewName("Product")
        Try
            SetText(lo_Form, "txtProName", ls_Name)
            ' The price text uses a period as the decimal separator. The check below reads it back
            ' as the double 125.5.
            SetText(lo_Form, "txtProdPrice", "125.5")
            Assert.Contains("QuotationTracker|Product Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Assert.Equal(125.5, CDbl(DbValue("SELECT prodPrice FROM Product WHERE prodName = @p0", ls_Name)))
            ' Starting a new entry before typing the same name makes the second save a second
            ' product with a taken name, rather than an edit of the first.
            Ui.Run(Sub() Click(lo_Form, "btnNew"), DialogResult.OK)
            SetText(lo_Form, "txtProName", ls_Name)
            SetText(lo_Form, "txtProdPrice", "1")
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' The refusal shows as ErrorProvider text on the name box, not as a message box, so
            ' ErrorOn reads it.
            Assert.Equal("Duplicate Product", ErrorOn(lo_Form, "errProvider", "txtProName"))
            ' A count of 1 shows that the duplicate never reached the table.
            Assert.Equal(1, CInt(DbValue("SELECT COUNT(*) FROM Product WHERE prodName = @p0", ls_Name)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Product_UsedInATeam_IsNotDeleted_AndAFreeOneIs()
        Dim lo_Form = OpenChild(New frmProduct)
        ' Two products are inserted, and only the first is linked through TeamProducts. The used
        ' one must survive the delete and the free one must not.
        Dim ll_Used = DbInsert("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (@p0, 1, 1)", NewName("Product"))
        Dim ll_Free = DbInsert("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (@p0, 1, 1)", NewName("Product"))
        DbInsert("INSERT INTO TeamProducts (tID, prodID) VALUES (0, @p0)", ll_Used)
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnSearchAll"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdProduct", "ProdID", ll_Used))
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes), Function(m) m.StartsWith("QuotationTracker|Could not delete Product"))
            ' The free row can still be picked after the refused delete, so the grid still lists
            ' both products at this point.
            Assert.True(ClickRow(lo_Form, "grdProduct", "ProdID", ll_Free))
            Assert.Contains("QuotationTracker|Product Deleted.", Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes))
            ' Exactly one of the two IDs remains. Given the refusal checked above, that one is the
            ' used product, and the free one has gone.
            Assert.Equal(1, CInt(DbValue("SELECT COUNT(*) FROM Product WHERE prodID IN (@p0, @p1)", ll_Used, ll_Free)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Parameter_AddThenADuplicateIsRefused()
        Dim lo_Form = OpenChild(New frmParameter)
        Dim ls_Name = NewName("Source")
        Try
            ' SelectedValue selects an item by equality of values, so the type is given as the
            ' Long literal 2L to match the values the list holds.
            DirectCast(Member(lo_Form, "cboParaType"), ComboBox).SelectedValue = 2L
            SetText(lo_Form, "TxtParameterName", ls_Name)
            Assert.Contains("QuotationTracker|Parameter Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' Reading usrpID back as 2 ties the saved name to the type that was chosen.
            Assert.Equal(2, CInt(DbValue("SELECT usrpID FROM usrChild WHERE usrcName = @p0", ls_Name)))
            Ui.Run(Sub() Click(lo_Form, "btnNew"), DialogResult.OK)
            ' The type is chosen again after btnNew, so the duplicate is tried under the same type
            ' 2 as the first save.
            DirectCast(Member(lo_Form, "cboParaType"), ComboBox).SelectedValue = 2L
            SetText(lo_Form, "TxtParameterName", ls_Name)
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' Only the beginning of the error text is fixed here, so StartsWith is used.
            Assert.StartsWith("Duplicate Name found", ErrorOn(lo_Form, "errProvider", "TxtParameterName"))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Parameter_UsedByALead_IsNotDeleted()
        Dim lo_Form = OpenChild(New frmParameter)
        Dim ll_ID = DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (2, @p0, 1)", NewName("Source"))
        ' The lead points at the new parameter through enqSource_usrcID. That reference is what
        ' the delete is expected to refuse on.
        DbInsert("INSERT INTO Enquiry (enqName, empID, enqDate, enqSource_usrcID) VALUES (@p0, 1, GETDATE(), @p1)", NewName("Lead"), ll_ID)
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnShowAll"), DialogResult.OK)
            ' ClickRow looks cells up by column name, which in this grid is "User ID" with a
            ' space.
            Assert.True(ClickRow(lo_Form, "grdParameter", "User ID", ll_ID))
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes), Function(m) m.StartsWith("QuotationTracker|Could not delete Parameter"))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tax_AddAndSearch_BothPercentAndAmountRefused()
        Dim lo_Form = OpenChild(New frmTax)
        Dim ls_Name = NewName("Tax")
        Try
            SetText(lo_Form, "txtTaxname", ls_Name)
            SetText(lo_Form, "txtPercentage", "12")
            SetText(lo_Form, "txtAmount", "5")
            ' Assert.Contains compares each collected message for equality, so the trailing space
            ' is part of the expected text.
            Assert.Contains("QuotationTracker|Please enter Tax Percentage or Tax Amount ", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' With the amount set to "0" the save succeeds, so zero counts as no amount beside a
            ' percentage.
            SetText(lo_Form, "txtAmount", "0")
            Assert.Contains("QuotationTracker|Tax Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            SetText(lo_Form, "txtSTaxName", ls_Name)
            Ui.Run(Sub() Click(lo_Form, "btnSearch"), DialogResult.OK)
            Assert.Equal(1, DirectCast(Member(lo_Form, "grdTax"), DataGridView).RowCount)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tax_AnAmountWithAThousandsSeparatorIsSavedWhole()
        Dim lo_Form = OpenChild(New frmTax)
        Dim ls_Name = NewName("Tax")
        Try
            SetText(lo_Form, "txtTaxname", ls_Name)
            ' Under a culture with comma grouping, the amount text is "1,250.50". The database
            ' check then requires 1250.5 in full, not a value cut at the separator.
            SetText(lo_Form, "txtAmount", Format(1250.5, "#,##0.00"))
            Assert.Contains("QuotationTracker|Tax Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Assert.Equal(1250.5, CDbl(DbValue("SELECT TaxAmount FROM Tax WHERE taxName = @p0", ls_Name)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Terms_SavedWithALine_AndDeleted()
        ' The screen is opened under edition 5 instead of the default 3.
        Dim lo_Form = OpenChild(New frmTerms, 5)
        Dim ls_Name = NewName("Terms")
        Try
            SetText(lo_Form, "txtName", ls_Name)
            ' The handler is invoked directly with no sender. The last lambda receives the dialog
            ' it opens, enters one term line and confirms it with btnOk.
            Ui.Run(Sub() Invoke(lo_Form, "tsmTermsAdd_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                   Sub(dlg)
                       SetText(dlg, "txtTermsCondition", "Payment within 30 days")
                       Click(dlg, "btnOk")
                   End Sub)
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            ' The prefix "QuotationTracker|Term" matches both "Term…" and "Terms…" message texts.
            Assert.Contains(lo_Msgs, Function(m) m.StartsWith("QuotationTracker|Term"))
            Dim ll_ID = CLng(DbValue("SELECT tcID FROM Terms WHERE tcName = @p0", ls_Name))
            ' The detail line is read back through the header's tcID, which shows that it was
            ' saved under the new terms.
            Assert.Equal("Payment within 30 days", CStr(DbValue("SELECT tdTerm FROM TermsDetails WHERE tcID = @p0", ll_ID)))
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Form, "btnShowAll"), DialogResult.OK)
            Assert.True(ClickRow(lo_Form, "grdTerms", "tcID", ll_ID))
            Assert.Contains("QuotationTracker|Terms Deleted", Ui.Run(Sub() Click(lo_Form, "btnDelete"), DialogResult.Yes))
            ' Counting the detail rows rather than the header shows that the delete also removed
            ' the lines.
            Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM TermsDetails WHERE tcID = @p0", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Priority_AndLeadStage_AreSetOnALead()
        Session.Login()
        Dim ll_Enq = DbInsert("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@p0, 1, GETDATE())", NewName("Lead"))
        Dim ll_Pri = DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (11, @p0, 1)", NewName("Hot"))
        Dim ll_Stage = DbInsert("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (12, @p0, 1)", NewName("Demo"))
        ' EnquiryID is set before ShowDialog, and each dialog saves straight onto the inserted
        ' lead.
        Dim lo_Pri As New frmPriority With {.EnquiryID = ll_Enq}
        Ui.Run(Sub() lo_Pri.ShowDialog(), DialogResult.OK,
               Sub(dlg)
                   DirectCast(Member(dlg, "cboPriority"), ComboBox).SelectedValue = CLng(ll_Pri)
                   Click(dlg, "btnSave")
               End Sub)
        Dim lo_Stage As New frmLeadStage With {.EnquiryID = ll_Enq}
        Ui.Run(Sub() lo_Stage.ShowDialog(), DialogResult.OK,
               Sub(dlg)
                   DirectCast(Member(dlg, "cboStage"), ComboBox).SelectedValue = CLng(ll_Stage)
                   Click(dlg, "btnSave")
               End Sub)
        ' Both columns are checked after both dialogs, which shows that the stage save did not
        ' overwrite the priority.
        Assert.Equal(ll_Pri, CLng(DbValue("SELECT enqPriority_usrcID FROM Enquiry WHERE enqID = @p0", ll_Enq)))
        Assert.Equal(ll_Stage, CLng(DbValue("SELECT enqStage_usrcID FROM Enquiry WHERE enqID = @p0", ll_Enq)))
    End Sub

    <Fact>
    Public Sub LeadStage_AddOpensTheParameterMasterOnLeadStage_AndRefreshListsTheNewStage()
        Session.Login()
        modLogin.lg_Edition = 5 ' an edition whose follow-up screen shows the lead stage button
        Dim ll_Enq = DbInsert("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@p0, 1, GETDATE())", NewName("Lead"))
        Dim ls_Name = NewName("Stage")
        ' BeginInvoke queues the btnAddStage click on the dialog's message loop instead of running
        ' it inside the callback. The callback therefore returns before the click opens the
        ' Parameter master.
        Ui.Run(Sub() Call New frmLeadStage With {.EnquiryID = ll_Enq}.ShowDialog(), DialogResult.OK, Sub(dlg) dlg.BeginInvoke(New Action(Sub() Click(dlg, "btnAddStage"))))
        ' The master must arrive with its type already set to LeadStage.
        ' SaveInOpenedParameterMaster checks that before it saves the name.
        SaveInOpenedParameterMaster(eUsrParent.LeadStage, ls_Name)
        Dim lo_Names As New List(Of String)
        Ui.Run(Sub() Call New frmLeadStage With {.EnquiryID = ll_Enq}.ShowDialog(), DialogResult.OK,
               Sub(dlg)
                   Click(dlg, "btnRefreshStage")
                   ' The list items are DataRowView rows. Their usrcName values are copied into
                   ' lo_Names before the dialog closes, and the assertion then runs on that copy.
                   lo_Names.AddRange(DirectCast(Member(dlg, "cboStage"), ComboBox).Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("usrcName"))))
                   dlg.Close()
               End Sub)
        Assert.Contains(ls_Name, lo_Names)
    End Sub

    <Fact>
    Public Sub UpdateLastNo_ChangesTheSelectedNumber()
        Dim lo_Form = OpenChild(New frmUpdateLastNo)
        Try
            ' MIN(lnoID) picks an existing counter without assuming any particular ID. Adding 7
            ' makes the new value differ from the stored one, for example 120 becomes 127.
            Dim ll_ID = CLng(DbValue("SELECT MIN(lnoID) FROM LastNo"))
            Dim ll_New = CLng(DbValue("SELECT lnoLastNumber FROM LastNo WHERE lnoID = @p0", ll_ID)) + 7
            Assert.True(ClickRow(lo_Form, "grdLastNo", "lnoID", ll_ID))
            Ui.Run(Sub() Click(lo_Form, "btnOk"), DialogResult.OK,
                   Sub(dlg)
                       ' The first TextBox anywhere in the dialog, nested ones included, takes the
                       ' number. Setting DialogResult.OK closes the modal dialog as a
                       ' confirmation.
                       Dim lo_Box = AllControls(dlg).OfType(Of TextBox)().First()
                       lo_Box.Text = CStr(ll_New)
                       dlg.DialogResult = DialogResult.OK
                   End Sub)
            Assert.Equal(ll_New, CLng(DbValue("SELECT lnoLastNumber FROM LastNo WHERE lnoID = @p0", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateLastNo_TakesANumberWithAThousandsSeparator()
        Dim lo_Form = OpenChild(New frmUpdateLastNo)
        Try
            Dim ll_ID = CLng(DbValue("SELECT MIN(lnoID) FROM LastNo"))
            ' Adding 1000 gives the number at least four digits when the stored value is not
            ' negative, so the grouping separator appears. For example, 5 becomes 1005, which is
            ' formatted as "1,005".
            Dim ll_New = CLng(DbValue("SELECT lnoLastNumber FROM LastNo WHERE lnoID = @p0", ll_ID)) + 1000
            Assert.True(ClickRow(lo_Form, "grdLastNo", "lnoID", ll_ID))
            Ui.Run(Sub() Click(lo_Form, "btnOk"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Box = AllControls(dlg).OfType(Of TextBox)().First()
                       lo_Box.Text = ll_New.ToString("#,##0")
                       dlg.DialogResult = DialogResult.OK
                   End Sub)
            ' The saved value must equal the whole number, not the part before the separator.
            Assert.Equal(ll_New, CLng(DbValue("SELECT lnoLastNumber FROM LastNo WHERE lnoID = @p0", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Encrypt_ShowsTheCipherText()
        Dim lo_Form = OpenChild(New frmEncrypt)
        Try
            SetText(lo_Form, "txtEncrypt", "qtuser")
            Ui.Run(Sub() Click(lo_Form, "btnEncrypt"), DialogResult.OK)
            ' The result must agree with ClsEncryptDecrypt.Encrypt on the same input, and it must
            ' also differ from the plain text.
            Assert.Equal(ClsEncryptDecrypt.Encrypt("qtuser"), DirectCast(Member(lo_Form, "txtCopy"), TextBox).Text)
            Assert.NotEqual("qtuser", DirectCast(Member(lo_Form, "txtCopy"), TextBox).Text)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ChangePassword_WrongOldPasswordIsRefused()
        Dim lo_Form = OpenChild(New frmChangePassword)
        Try
            SetText(lo_Form, "txtOldPwd", "not-the-password")
            SetText(lo_Form, "txtNewPwd", "x1")
            SetText(lo_Form, "txtConfirmPwd", "x1")
            Assert.Contains("QuotationTracker|Old Password Did Not Match !!!", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            ' The stored password of employee 1 is compared with its known value, which shows that
            ' the refused change left it as it was.
            Assert.Equal("admin", CStr(DbValue("SELECT empPassword FROM Employee WHERE empID = 1")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

End Class
