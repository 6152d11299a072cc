' Logs in once as the seeded admin through the program's own login, which shows frmMain (BasCommon.ow_Main).
Public Module Session

    Public Sub Login()
        If BasCommon.ow_Main IsNot Nothing AndAlso Not BasCommon.ow_Main.IsDisposed Then Exit Sub
        BasCommon.gf_SetLicenseObject() ' as the splash does before it opens the login
        Dim lo_Login As New frmLogin
        lo_Login.Show()
        DirectCast(Member(lo_Login, "txtLoginID"), TextBox).Text = "admin"
        DirectCast(Member(lo_Login, "txtPassword"), TextBox).Text = "admin"
        Dim ls_Messages = Ui.Run(Sub() Click(lo_Login, "btnOk"), DialogResult.OK)
        If BasCommon.ow_Main Is Nothing Then Throw New InvalidOperationException("Login failed: " & String.Join("; ", ls_Messages))
    End Sub

End Module
