' Starts the program as its start form does (the splash sets the edition and the licence object and opens the
' login), then logs in once as the seeded admin, which shows frmMain (BasCommon.ow_Main).
Public Module Session

    Public Sub Login()
        modLogin.lg_Edition = 3 ' the edition the start form sets; a test that opens a screen in another edition sets its own
        If BasCommon.ow_Main IsNot Nothing AndAlso Not BasCommon.ow_Main.IsDisposed AndAlso BasCommon.ow_Main.Visible Then Exit Sub
        Dim lo_Splash As New frmWelcome
        Ui.Run(Sub()
                   lo_Splash.Show()
                   Ui.Pump(1500)
               End Sub, DialogResult.OK)
        Dim lo_Login = Application.OpenForms.OfType(Of frmLogin)().First()
        DirectCast(Member(lo_Login, "txtLoginID"), TextBox).Text = "admin"
        DirectCast(Member(lo_Login, "txtPassword"), TextBox).Text = "admin"
        Dim ls_Messages = Ui.Run(Sub() Click(lo_Login, "btnOk"), DialogResult.OK)
        lo_Splash.Close()
        If BasCommon.ow_Main Is Nothing OrElse Not BasCommon.ow_Main.Visible Then Throw New InvalidOperationException("Login failed: " & String.Join("; ", ls_Messages))
    End Sub

End Module
