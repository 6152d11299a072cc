' The first-run wizard (frmWizard), opened as frmMain does (its default instance).
Public Class WizardTests

    ''' <summary>
    ''' Fills every page of the wizard, presses Finish, then reads the database back to check what
    ''' Finish stored.
    ''' </summary>
    <Fact>
    Public Sub Wizard_Finish_StoresTheLoginProductsAndLists()
        Session.Login()
        ' Eight hex characters of a new GUID make every name in this run unique, so earlier runs'
        ' rows never match these queries.
        Dim ls_Tag = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim lo_Wizard As New frmWizard
        lo_Wizard.Show()
        Ctl(Of TextBox)(lo_Wizard, "txtLoginName").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtPassword").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtReEnterPassword").Text = "admin"
        ' The first product line carries a price after its comma (250); the second has none, and
        ' the assertion below expects it stored with a price of 1.
        Ctl(Of TextBox)(lo_Wizard, "txtProduct").Text = "Pump " & ls_Tag & ",250" & vbNewLine & "Valve " & ls_Tag
        Ctl(Of TextBox)(lo_Wizard, "txtRegion").Text = "North " & ls_Tag
        Ctl(Of TextBox)(lo_Wizard, "txtEmployee").Text = "Ann" & ls_Tag & vbNewLine & "Bob" & ls_Tag
        Ctl(Of RadioButton)(lo_Wizard, "rbTeam").Checked = True
        ' Picks the first entry of cboTM with team mode on; the assertions below show Ann, the
        ' first employee line, ending up as the team's owner.
        Ctl(Of ComboBox)(lo_Wizard, "cboTM").SelectedIndex = 0
        Ctl(Of TextBox)(lo_Wizard, "txtTeam").Text = "Team " & ls_Tag
        ' Ui.Run presses Finish while answering any dialog with OK and returns the messages shown;
        ' an empty result means Finish raised no message box.
        Assert.Empty(Ui.Run(Sub() Press(lo_Wizard, "btnFinish"), DialogResult.OK))
        ' Both employees belong to the team: Ann as its owner (Team.empID), Bob as its member (TeamEmployee).
        Dim ls_Team = "(SELECT tID FROM Team WHERE tName = 'Team " & ls_Tag & "')"
        Assert.Equal("Ann" & ls_Tag, CStr(clsDataStore.Access.GetSingleValue("SELECT empName FROM Employee WHERE empID = (SELECT empID FROM Team WHERE tID = " & ls_Team & ")")))
        Assert.Equal("Bob" & ls_Tag, CStr(clsDataStore.Access.GetSingleValue("SELECT empName FROM Employee WHERE empID = (SELECT empID FROM TeamEmployee WHERE tID = " & ls_Team & ")")))
        Assert.Equal(250D, CDec(clsDataStore.Access.GetSingleValue("SELECT ProdPrice FROM Product WHERE ProdName = 'Pump " & ls_Tag & "'")))
        Assert.Equal(1D, CDec(clsDataStore.Access.GetSingleValue("SELECT ProdPrice FROM Product WHERE ProdName = 'Valve " & ls_Tag & "'")))
        ' The region is stored as a UsrChild row whose parent usrpID must be 8.
        Assert.Equal(8L, CLng(clsDataStore.Access.GetSingleValue("SELECT usrpID FROM UsrChild WHERE usrcName = 'North " & ls_Tag & "'")))
        ' After Finish, setting row 1 must hold False in sscYesNo1.
        Assert.False(CBool(Setting(1, "sscYesNo1")))
        ' A successful Finish closes the form, leaving it disposed.
        Assert.True(lo_Wizard.IsDisposed)
    End Sub

    <Fact>
    Public Sub Wizard_Finish_ALeaderNamedOverFiftyCharacters_OwnsTheTeam()
        Session.Login()
        Dim ls_Tag = Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The name is 3 + 8 + 1 + 60 = 72 characters, past the 50 kept in Employee.empName.
        Dim ls_Long = "Ann" & ls_Tag & " " & New String("x"c, 60)
        Dim lo_Wizard As New frmWizard
        lo_Wizard.Show()
        Ctl(Of TextBox)(lo_Wizard, "txtLoginName").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtPassword").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtReEnterPassword").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtEmployee").Text = ls_Long & vbNewLine & "Bob" & ls_Tag
        Ctl(Of RadioButton)(lo_Wizard, "rbTeam").Checked = True
        Ctl(Of ComboBox)(lo_Wizard, "cboTM").SelectedIndex = 0
        Ctl(Of TextBox)(lo_Wizard, "txtTeam").Text = "Team " & ls_Tag
        ' Even with the over-long name, Finish must show no message at all.
        Assert.Empty(Ui.Run(Sub() Press(lo_Wizard, "btnFinish"), DialogResult.OK))
        ' The stored name keeps 50 characters; the team is still made, with the long-named leader as its owner.
        Assert.Equal(ls_Long.Substring(0, 50), CStr(clsDataStore.Access.GetSingleValue("SELECT empName FROM Employee WHERE empID = (SELECT empID FROM Team WHERE tName = 'Team " & ls_Tag & "')")))
    End Sub

    <Fact>
    Public Sub Wizard_LoginPage_RefusesABlankNameAndAMismatch()
        Session.Login()
        Dim lo_Wizard As New frmWizard
        lo_Wizard.Show()
        Dim lo_Tabs = Ctl(Of TabControl)(lo_Wizard, "tcWizard")
        ' Jumps straight to the login page so btnNextMain validates only that page.
        lo_Tabs.SelectedTab = Ctl(Of TabPage)(lo_Wizard, "tpLoginDetails")
        ' Messages come back as caption|text; the blank name is the first check to fail.
        Assert.Contains("QuotationTracker|Login name cannot be blank", Ui.Run(Sub() Press(lo_Wizard, "btnNextMain"), DialogResult.OK))
        Ctl(Of TextBox)(lo_Wizard, "txtLoginName").Text = "admin"
        Ctl(Of TextBox)(lo_Wizard, "txtPassword").Text = "a"
        Ctl(Of TextBox)(lo_Wizard, "txtReEnterPassword").Text = "b"
        Assert.Contains("QuotationTracker|Password does not match", Ui.Run(Sub() Press(lo_Wizard, "btnNextMain"), DialogResult.OK))
        Ctl(Of TextBox)(lo_Wizard, "txtReEnterPassword").Text = "a"
        ' With valid details and lg_Edition set to 3, Next must move on instead of complaining.
        lg_Edition = 3
        ' Any messages are ignored here; only the tab it lands on is checked.
        Ui.Run(Sub() Press(lo_Wizard, "btnNextMain"), DialogResult.OK)
        Assert.Same(Ctl(Of TabPage)(lo_Wizard, "tpBusinessType"), lo_Tabs.SelectedTab)
        ' The wizard was never finished, so the test closes it itself.
        lo_Wizard.Close()
    End Sub

End Class
