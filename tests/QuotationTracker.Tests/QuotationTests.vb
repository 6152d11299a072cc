' Quotations (frmQuotation and the dialogs it opens: products, tax, customer, reverse calculator, report).
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars

Public Class QuotationTests

    ''' <summary>Opens the quotation screen through frmMain's menu key (My / Org ...), as a user does.</summary>
    ''' Edition 3 is what the splash sets; it hides the customer link, rounding and copy (wp_SetEdition), which edition 4 shows.
    Friend Shared Function OpenQuotation(ByVal ps_Key As String, Optional ByVal pl_Edition As Long = 3) As frmQuotation
        ' Login comes first; the edition and the licence object are then set the way the splash
        ' would set them, before the menu opens the form.
        Session.Login()
        ' The splash (frmWelcome) sets the edition and the licence object at start; the login helper skips the splash.
        lg_Edition = pl_Edition
        ' The licence object is created only when none exists yet, so later tests reuse the same
        ' one.
        If og_License Is Nothing Then gf_SetLicenseObject()
        ' The menu tool is looked up by key and passed in the ToolClickEventArgs, so the same
        ' ToolClick handler a real click uses opens the screen.
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
        ' The licence stand-in's expiry (yesterday) caps the date picker while Load clears it to today: one message.
        Ui.Run(Sub() Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New ToolClickEventArgs(lo_Menu.Tools(ps_Key))), DialogResult.OK)
        ' The menu leaves the opened form in an ObjectForm slot; any key other than mnuMyQuotation
        ' returns the Org slot, so callers must pass one of the two quotation keys.
        Return If(ps_Key = "mnuMyQuotation", ObjectForm.ObjfrmMy_Quotation, ObjectForm.ObjfrmOrg_Quotation)
    End Function

    Private Shared Function Ctl(Of T)(po_Form As Object, ps_Name As String) As T
        ' DirectCast throws InvalidCastException when the member is not a T, so a wrong control
        ' type fails the test at the lookup.
        Return DirectCast(Member(po_Form, ps_Name), T)
    End Function

    ''' <summary>Presses a button that sits on a tab or panel not shown at the moment (its Click handler).</summary>
    Private Shared Sub Press(po_Form As Object, ps_Button As String)
        ' The handler name is built from the control name, e.g. "btnSerach" gives
        ' "btnSerach_Click", and the control itself is passed as sender.
        Invoke(po_Form, ps_Button & "_Click", Member(po_Form, ps_Button), EventArgs.Empty)
    End Sub

    Private Shared Function Unique(ps_Prefix As String) As String
        ' The prefix, a space and the first eight hex digits of a new GUID, e.g. 13 characters for
        ' "QCus", keep each test's names apart from rows left by other runs.
        Return ps_Prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>A product and a tax of the masters for the dialogs to offer.</summary>
    Private Shared Sub SeedMasters(ps_Product As String, ps_Tax As String)
        ' The product costs 100.25 and the tax is 18 percent; the totals asserted in the tests are
        ' worked from these figures.
        clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, prodUnit, prodPrice, ProdIsActive) VALUES (@n, 'Nos', 100.25, 1)", {New SqlParameter("@n", ps_Product)})
        clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, TaxPercentage, TaxAmount, TaxAddDeduct, TaxIsActive) VALUES (@n, 18, 0, 1, 1)", {New SqlParameter("@n", ps_Tax)})
    End Sub

    ''' <summary>Fills a new quotation: customer name, one product (2 x 100.25) through frmQuotProducts, the tax through frmQuotTax, rounding.</summary>
    Private Shared Sub FillQuotation(lo_Form As frmQuotation, ps_Customer As String, ps_Product As String, ps_Tax As String)
        Ctl(Of TextBox)(lo_Form, "txtCusName").Text = ps_Customer
        ' The product dialog is opened through wp_Add_QuotProduct directly; the callback picks the
        ' seeded product, enters a quantity of 2 and confirms.
        Ui.Run(Sub() Invoke(lo_Form, "wp_Add_QuotProduct"), DialogResult.OK,
               Sub(dlg)
                   Dim lo_Combo = Ctl(Of ComboBox)(dlg, "cboProduct")
                   ' FindStringExact gives -1 when the name is absent, which leaves no product
                   ' selected.
                   lo_Combo.SelectedIndex = lo_Combo.FindStringExact(ps_Product)
                   ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
                   ' handler is invoked by hand to make the dialog react to the pick as it would
                   ' to a user's choice.
                   Invoke(dlg, "cboProduct_SelectionChangeCommitted", lo_Combo, EventArgs.Empty)
                   Ctl(Of TextBox)(dlg, "txtQty").Text = "2"
                   Click(dlg, "btnOk")
               End Sub)
        Ui.Run(Sub() Invoke(lo_Form, "wp_AddTax"), DialogResult.OK,
               Sub(dlg)
                   Dim lo_Combo = Ctl(Of ComboBox)(dlg, "cboTax")
                   lo_Combo.SelectedIndex = lo_Combo.FindStringExact(ps_Tax)
                   ' As with the product, the commit handler is raised by hand so the dialog takes
                   ' up the chosen tax.
                   Invoke(dlg, "cboTax_SelectionChangeCommitted", lo_Combo, EventArgs.Empty)
                   Click(dlg, "btnOk")
               End Sub)
    End Sub

    Private Shared Function HeaderID(ps_Customer As String) As Long
        ' MAX picks the newest header for the name, which matters once a copy shares the customer
        ' name.
        Return CLng(clsDataStore.Access.GetSingleValue("SELECT MAX(qhID) FROM QuotationHeader WHERE qhName = @n", {New SqlParameter("@n", ps_Customer)}))
    End Function

    ''' <summary>Loads a saved quotation by typing its number and pressing Enter, as the user does.</summary>
    Private Shared Sub OpenByNumber(lo_Form As frmQuotation, ll_qhID As Long)
        Dim lo_No = Ctl(Of TextBox)(lo_Form, "txtQuotno")
        ' The user types the quotation number qhNo, not the key, so the number is read for the
        ' given qhID.
        lo_No.Text = CStr(clsDataStore.Access.GetSingleValue("SELECT qhNo FROM QuotationHeader WHERE qhID = @id", {New SqlParameter("@id", ll_qhID)}))
        ' ChrW(13) is the Enter key, the press that loads the typed number.
        Ui.Run(Sub() Invoke(lo_Form, "txtQuotno_KeyPress", lo_No, New KeyPressEventArgs(ChrW(13))), DialogResult.OK)
    End Sub

    <Fact>
    Public Sub NewQuotation_WithProductTaxAndRounding_IsSavedUnderTheNextNumber()
        Dim lo_Form = OpenQuotation("mnuMyQuotation", 4)
        Dim ls_Cus = Unique("QCus"), ls_Prod = Unique("QProd"), ls_Tax = Unique("QTax")
        SeedMasters(ls_Prod, ls_Tax)
        Try
            FillQuotation(lo_Form, ls_Cus, ls_Prod, ls_Tax)
            ' 2 x 100.25 = 200.5 gross, and 18 percent of 200.5 = 36.09 tax.
            Assert.Equal("200.5", Ctl(Of TextBox)(lo_Form, "txtGrossTotal").Text)
            Assert.Equal("36.09", Ctl(Of TextBox)(lo_Form, "txtTaxAmount").Text)
            ' btnRound sits on the Tax tab, so that tab is selected before the click.
            DirectCast(Member(lo_Form, "utcQuotation"), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs("Tax").Selected = True
            Click(lo_Form, "btnRound")
            ' 200.5 + 36.09 = 236.59, and rounding takes off 0.59 to reach 236.
            Assert.Equal("-0.59", Ctl(Of TextBox)(lo_Form, "txtRounding").Text)
            ' The expected number is the LastNo counter for lnoType_lstID 1 plus one, read before
            ' the save advances it.
            Dim ll_Next As Long = CLng(clsDataStore.Access.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 1")) + 1
            Assert.Contains("QuotationTracker|New Quotation no. " & ll_Next & " is generated", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Dim lo_Row = clsDataStore.Access.FillStatement("SELECT qhNo, qhNetAmount, empID FROM QuotationHeader WHERE qhID = @id", {New SqlParameter("@id", HeaderID(ls_Cus))}).Rows(0)
            Assert.Equal(ll_Next, CLng(lo_Row("qhNo")))
            ' The stored net amount is the rounded 236, not 236.59.
            Assert.Equal(236D, CDec(lo_Row("qhNetAmount")))
            Assert.Equal(1L, CLng(lo_Row("empID")))
            ' After the save the counter equals the number just issued, and exactly one
            ' QuotationTax row belongs to the header.
            Assert.Equal(ll_Next, CLng(clsDataStore.Access.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 1")))
            Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM QuotationTax WHERE qhID = @id", {New SqlParameter("@id", HeaderID(ls_Cus))})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewQuotation_WithFractionalAmounts_IsSavedUnderACommaDecimalCulture()
        ' The culture is captured before the form opens and restored in Finally, so later tests on
        ' this thread do not run under de-DE.
        Dim lo_Culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim lo_Form = OpenQuotation("mnuMyQuotation", 4)
        Dim ls_Cus = Unique("QCus"), ls_Prod = Unique("QProd")
        ' A price of 101 with a quantity of 2.5 gives 252.5, and the fraction shows whether
        ' amounts survive the culture's separator.
        clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, prodUnit, prodPrice, ProdIsActive) VALUES (@n, 'Nos', 101, 1)", {New SqlParameter("@n", ls_Prod)})
        Try
            ' A German desktop: amounts are shown and read with a decimal comma (2.5 x 101 = "252,5").
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Ctl(Of TextBox)(lo_Form, "txtCusName").Text = ls_Cus
            Ui.Run(Sub() Invoke(lo_Form, "wp_Add_QuotProduct"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Combo = Ctl(Of ComboBox)(dlg, "cboProduct")
                       lo_Combo.SelectedIndex = lo_Combo.FindStringExact(ls_Prod)
                       Invoke(dlg, "cboProduct_SelectionChangeCommitted", lo_Combo, EventArgs.Empty)
                       Ctl(Of TextBox)(dlg, "txtQty").Text = "2.5"
                       Click(dlg, "btnOk")
                   End Sub)
            ' Only the start of the new-number message is matched, because the number depends on
            ' the counter.
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.StartsWith("QuotationTracker|New Quotation no. "))
            Dim ll_qhID = HeaderID(ls_Cus)
            ' The gross of 252.5 and the quantity of 2.5 must be stored as those exact decimals.
            Assert.Equal(252.5D, CDec(clsDataStore.Access.GetSingleValue("SELECT qhGrossAmount FROM QuotationHeader WHERE qhID = @id", {New SqlParameter("@id", ll_qhID)})))
            Assert.Equal(2.5D, CDec(clsDataStore.Access.GetSingleValue("SELECT qdQty FROM QuotationDetails WHERE qhID = @id", {New SqlParameter("@id", ll_qhID)})))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = lo_Culture
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SavedQuotation_IsEditedCopiedAndDeleted()
        Dim lo_Form = OpenQuotation("mnuMyQuotation", 4)
        Dim ls_Cus = Unique("QCus"), ls_Prod = Unique("QProd"), ls_Tax = Unique("QTax")
        SeedMasters(ls_Prod, ls_Tax)
        Try
            FillQuotation(lo_Form, ls_Cus, ls_Prod, ls_Tax)
            ' The first save creates the quotation whose key every later step works on.
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Dim ll_qhID = HeaderID(ls_Cus)
            ' Edit: open it by number, change the contact, save.
            OpenByNumber(lo_Form, ll_qhID)
            Ctl(Of TextBox)(lo_Form, "txtContactPerson").Text = "Edited"
            ' Saving a loaded quotation reports "Quotation Saved." rather than a new number.
            Assert.Contains("QuotationTracker|Quotation Saved.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Assert.Equal("Edited", CStr(clsDataStore.Access.GetSingleValue("SELECT qhContactPerson FROM QuotationHeader WHERE qhID = @id", {New SqlParameter("@id", ll_qhID)})))
            ' Copy: open it again, More > Create copy (hidden in editions 3, 4 and 7: its handler), save the copy as a new number.
            OpenByNumber(lo_Form, ll_qhID)
            ' Create copy must raise no message; the copy becomes a separate header under a new
            ' number only when it is saved.
            Assert.Empty(Ui.Run(Sub() Press(lo_Form, "tsmiCreateCopy"), DialogResult.OK))
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.StartsWith("QuotationTracker|New Quotation no. "))
            ' Two headers now carry the customer name: the original and the copy.
            Assert.Equal(2L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM QuotationHeader WHERE qhName = @n", {New SqlParameter("@n", ls_Cus)})))
            ' Delete: pick the first row of the list (the newest, the copy) and confirm.
            Dim lo_Grid = Ctl(Of DataGridView)(lo_Form, "grdQuotation")
            ' CurrentCell selects the first row, and CellClick with column 1 and row 0 then lets
            ' the form take up that row as the one to delete.
            lo_Grid.CurrentCell = lo_Grid.Rows(0).Cells("qhNo")
            Ui.Run(Sub() Invoke(lo_Form, "grdQuotation_CellClick", lo_Grid, New DataGridViewCellEventArgs(1, 0)), DialogResult.OK)
            ' Yes confirms the delete, after which only the original header may remain under the
            ' name.
            Assert.Contains("QuotationTracker|Quotation Deleted.", Ui.Run(Sub() Click(lo_Form, "btnMainDelete"), DialogResult.Yes))
            Assert.Equal(1L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM QuotationHeader WHERE qhName = @n", {New SqlParameter("@n", ls_Cus)})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Quotation_WithoutCustomerOrProducts_IsRefused()
        ' The default edition 3 is enough here, since nothing links a customer.
        Dim lo_Form = OpenQuotation("mnuMyQuotation")
        Try
            ' An empty save is refused on the customer name first; the product check shows only
            ' after a name is filled in.
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Dim lo_Err = Ctl(Of ErrorProvider)(lo_Form, "errProvider")
            Assert.Equal("Please enter an Customer", lo_Err.GetError(Ctl(Of Control)(lo_Form, "txtCusName")))
            Ctl(Of TextBox)(lo_Form, "txtCusName").Text = Unique("QCus")
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Assert.Equal("Please add the products", lo_Err.GetError(Ctl(Of Control)(lo_Form, "grdProducts")))
            ' With no products and nothing selected, tax, delete and print each refuse with their
            ' own message.
            Assert.Contains("QuotationTracker|No Products found to calculate tax", Ui.Run(Sub() Invoke(lo_Form, "wp_AddTax"), DialogResult.OK))
            Assert.Contains("QuotationTracker|Please select Quotation to delete", Ui.Run(Sub() Click(lo_Form, "btnMainDelete"), DialogResult.OK))
            Assert.Contains("QuotationTracker|Please select the quotation to print.", Ui.Run(Sub() Click(lo_Form, "btnPrint"), DialogResult.OK))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Customer_IsLinkedThroughTheCustomerDialog()
        ' The Org screen opens with edition 4, which makes the customer link button available.
        Dim lo_Form = OpenQuotation("mnuOrgQuotation", 4)
        Dim ls_Cus = Unique("QLink")
        ' The customer carries an address and a contact, so the dialog's choice can be seen copied
        ' into txtCusName and txtAddress; its key is kept for the wl_cusID checks.
        Dim ll_Cus = clsDataStore.Access.InsertStatement("INSERT INTO Customer (cusName, cusAddress, cusContactPerson, cusIsActive) VALUES (@n, 'Street 1', 'Ann', 1)", {New SqlParameter("@n", ls_Cus)})
        Try
            Ui.Run(Sub() Click(lo_Form, "btnAddCustomer"), DialogResult.OK,
                   Sub(dlg)
                       Dim lo_Grid = Ctl(Of DataGridView)(dlg, "grdCustomer")
                       Dim lo_Row = lo_Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("cusName").Value) = ls_Cus)
                       ' Setting CurrentCell moves the grid's selection to the new customer before
                       ' OK confirms it.
                       lo_Grid.CurrentCell = lo_Row.Cells("cusName")
                       Click(dlg, "btnOk")
                   End Sub)
            Assert.Equal(ls_Cus, Ctl(Of TextBox)(lo_Form, "txtCusName").Text)
            Assert.Equal("Street 1", Ctl(Of TextBox)(lo_Form, "txtAddress").Text)
            ' Close keeps the link, More > Unlink (Detach) drops it.
            Ui.Run(Sub() Click(lo_Form, "btnAddCustomer"), DialogResult.OK, Sub(dlg) Click(dlg, "btnClose"))
            ' Closing the dialog without a choice leaves wl_cusID at the inserted key; after
            ' Detach it is 0.
            Assert.Equal(ll_Cus, CLng(Member(lo_Form, "wl_cusID")))
            Ui.Run(Sub() Click(lo_Form, "btnAddCustomer"), DialogResult.OK, Sub(dlg) Click(dlg, "tsmiDetach"))
            Assert.Equal(0L, CLng(Member(lo_Form, "wl_cusID")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub List_IsSearchedByCustomerAndFilteredByPeriod()
        Dim lo_Form = OpenQuotation("mnuOrgQuotation")
        Dim ls_Cus = Unique("QFind"), ls_Prod = Unique("QProd"), ls_Tax = Unique("QTax")
        SeedMasters(ls_Prod, ls_Tax)
        Try
            FillQuotation(lo_Form, ls_Cus, ls_Prod, ls_Tax)
            Ctl(Of ComboBox)(lo_Form, "cboCreatedBy").SelectedValue = 1L ' the Org scope leaves Created By to the user
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Ctl(Of TextBox)(lo_Form, "txtSCustomerName").Text = ls_Cus
            ' The search by customer name must return just this quotation, and the unique name
            ' makes one row the only right count.
            Ui.Run(Sub() Press(lo_Form, "btnSerach"), DialogResult.OK)
            Dim lo_Grid = Ctl(Of DataGridView)(lo_Form, "grdQuotation")
            Assert.Equal(1, lo_Grid.Rows.Count)
            ' Period: last year holds none of today's quotations; the current month holds this one.
            Ctl(Of TextBox)(lo_Form, "txtDateFilterName").Text = ls_Cus
            Ui.Run(Sub() Ctl(Of ToolStripMenuItem)(lo_Form, "tsmiQPreviousYear").PerformClick(), DialogResult.OK)
            ' The menu item sets the period and wp_ShowDateFilter applies it, so each pick is
            ' followed by that call before the rows are counted.
            Ui.Run(Sub() Invoke(lo_Form, "wp_ShowDateFilter"), DialogResult.OK)
            Assert.Equal(0, lo_Grid.Rows.Count)
            Ui.Run(Sub() Ctl(Of ToolStripMenuItem)(lo_Form, "tsmiQCurrentMonth").PerformClick(), DialogResult.OK)
            Ui.Run(Sub() Invoke(lo_Form, "wp_ShowDateFilter"), DialogResult.OK)
            Assert.Equal(1, lo_Grid.Rows.Count)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Print_OpensTheQuotationReportForTheSelectedQuotation()
        Dim lo_Form = OpenQuotation("mnuMyQuotation")
        Dim ls_Cus = Unique("QPrint"), ls_Prod = Unique("QProd"), ls_Tax = Unique("QTax")
        SeedMasters(ls_Prod, ls_Tax)
        Try
            FillQuotation(lo_Form, ls_Cus, ls_Prod, ls_Tax)
            Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK)
            Dim ll_qhID = HeaderID(ls_Cus)
            OpenByNumber(lo_Form, ll_qhID)
            Dim lo_Report As frmReport = Nothing
            ' The report form is caught in the callback and closed there, so its settings can be
            ' checked after the print returns.
            Ui.Run(Sub() Click(lo_Form, "btnPrint"), DialogResult.OK, Sub(dlg)
                                                                           lo_Report = TryCast(dlg, frmReport)
                                                                           dlg.Close()
                                                                       End Sub)
            Assert.NotNull(lo_Report)
            ' The selection formula must limit the report to the printed qhID, and the report name
            ' must start with QT_.
            Assert.Equal("{QuotationHeader.qhID}=" & ll_qhID, lo_Report.SelectionFormula)
            Assert.StartsWith("QT_", lo_Report.ReportName)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReverseCalculator_GivesThePreTaxAmount()
        ' The reverse calculator is created and shown directly, not opened through the menu.
        Dim lo_Calc As New frmReverseCalculation
        Try
            lo_Calc.Show()
            Ctl(Of TextBox)(lo_Calc, "txtAmount").Text = "118"
            Ctl(Of TextBox)(lo_Calc, "txtTax").Text = "18"
            ' 118 including 18 percent tax gives 118 / 1.18 = 100 before tax.
            Assert.Equal("100", Ctl(Of TextBox)(lo_Calc, "txtFinalAmount").Text)
            ' Non-numeric tax text must set the error on txtTax, and the expected text keeps its
            ' trailing space.
            Ctl(Of TextBox)(lo_Calc, "txtTax").Text = "x"
            Assert.Equal("Please enter Tax in Numeric ", Ctl(Of ErrorProvider)(lo_Calc, "errProvider").GetError(Ctl(Of Control)(lo_Calc, "txtTax")))
        Finally
            lo_Calc.Close()
        End Try
    End Sub

End Class
