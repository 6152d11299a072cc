' The start chain (splash -> login -> main window).
Public Class StartupTests

    <Fact>
    Public Sub Splash_OpensTheLogin()
        ' The splash is shown and the loop pumped for 1.5 s inside Ui.Run; the login has to be
        ' open by then.
        Dim lo_Splash As New frmWelcome
        Ui.Run(Sub()
                   lo_Splash.Show()
                   Ui.Pump(1500)
               End Sub, DialogResult.OK)
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmLogin)
        ' ToList copies the matches first, since closing a form changes Application.OpenForms
        ' during enumeration.
        For Each lo_Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f Is frmLogin).ToList()
            lo_Form.Close()
        Next
        lo_Splash.Close()
    End Sub

    <Fact>
    Public Sub Login_RefusesAWrongPasswordAndAnEmptyEntry()
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        DirectCast(Member(lo_Login, "txtLoginID"), TextBox).Text = "admin"
        DirectCast(Member(lo_Login, "txtPassword"), TextBox).Text = "wrong"
        ' Messages come back as "caption|text", so the exact wording is checked.
        Assert.Contains("QuotationTracker|Invalid Login ID or Password.", Ui.Run(Sub() Click(lo_Login, "btnOk"), DialogResult.OK))
        ' Only the password is emptied; that alone must give the empty-entry message.
        DirectCast(Member(lo_Login, "txtPassword"), TextBox).Text = ""
        Assert.Contains("QuotationTracker|Please enter the Login ID and Password.", Ui.Run(Sub() Click(lo_Login, "btnOk"), DialogResult.OK))
        lo_Login.Close()
    End Sub

    <Fact>
    Public Sub Login_AsAdmin_OpensTheMainWindowAndRecordsTheSession()
        Session.Login()
        ' Logging in as admin must leave employee 1 current and store gs_SessionID in that
        ' employee's row.
        Assert.Equal(1L, CLng(ObjectForm.gl_EmpID))
        Assert.True(BasCommon.ow_Main.Visible)
        Assert.Equal(gs_SessionID, CStr(clsDataStore.Access.GetSingleValue("SELECT usrSessionID FROM Employee WHERE empID = 1")))
        Assert.False(IsDBNull(clsDataStore.Access.GetSingleValue("SELECT empLastLoginDate FROM Employee WHERE empID = 1")))
    End Sub

End Class
