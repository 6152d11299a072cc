' Local stand-ins for the services the Control Panel settings point at, on this machine only: a one-connection-at-a-time
' SMTP sink (STARTTLS with a throw-away self-signed certificate, because the program always turns SSL on) and an HTTP
' listener for the SMS gateway URL. Both record what they receive. FtpServer runs Debian's pyftpdlib as a child process.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

Public Class SmtpSink
    Implements IDisposable

    Public ReadOnly Port As Integer
    ''' <summary>The DATA part of each message received.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly wo_Listener As TcpListener
    Private Shared so_Cert As X509Certificate2

    Public Sub New()
        If so_Cert Is Nothing Then so_Cert = wf_MakeCertificate()
        ' The program checks the server certificate; this one is self-signed, so the test accepts it.
        ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, e) True
        wo_Listener = New TcpListener(IPAddress.Loopback, 0)
        wo_Listener.Start()
        Port = CType(wo_Listener.LocalEndpoint, IPEndPoint).Port
        Dim lo_Thread As New Thread(AddressOf wp_Serve) With {.IsBackground = True}
        lo_Thread.Start()
    End Sub

    Private Shared Function wf_MakeCertificate() As X509Certificate2
        Dim ls_Dir = Path.Combine(Path.GetTempPath(), "qt_smtp_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ls_Dir)
        wp_Run("req -x509 -newkey rsa:2048 -nodes -keyout k.pem -out c.pem -days 2 -subj /CN=localhost", ls_Dir)
        wp_Run("pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -out c.pfx -inkey k.pem -in c.pem -passout pass:qt", ls_Dir)
        Return New X509Certificate2(Path.Combine(ls_Dir, "c.pfx"), "qt", X509KeyStorageFlags.Exportable)
    End Function

    Private Shared Sub wp_Run(ps_Args As String, ps_Dir As String)
        Dim lo_Info As New ProcessStartInfo("openssl", ps_Args) With {.WorkingDirectory = ps_Dir, .UseShellExecute = False,
            .RedirectStandardError = True, .RedirectStandardOutput = True}
        Using lo_P = Process.Start(lo_Info)
            lo_P.StandardError.ReadToEnd()
            lo_P.WaitForExit()
        End Using
    End Sub

    Private Sub wp_Serve()
        Try
            Do
                Using lo_Client = wo_Listener.AcceptTcpClient()
                    Try
                        wp_Session(lo_Client.GetStream())
                    Catch ex As Exception
                    End Try
                End Using
            Loop
        Catch ex As Exception
            ' Listener stopped.
        End Try
    End Sub

    Private Sub wp_Session(po_Stream As Stream)
        Dim lo_Reader As New StreamReader(po_Stream, Text.Encoding.ASCII)
        Dim lo_Writer As New StreamWriter(po_Stream, Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
        Dim lb_Tls As Boolean = False
        lo_Writer.WriteLine("220 localhost SMTP sink")
        Do
            Dim ls_Line = lo_Reader.ReadLine()
            If ls_Line Is Nothing Then Exit Do
            Dim ls_Cmd = ls_Line.ToUpperInvariant()
            If ls_Cmd.StartsWith("EHLO") Then
                If lb_Tls Then
                    lo_Writer.WriteLine("250 localhost")
                Else
                    lo_Writer.WriteLine("250-localhost")
                    lo_Writer.WriteLine("250 STARTTLS")
                End If
            ElseIf ls_Cmd.StartsWith("STARTTLS") Then
                lo_Writer.WriteLine("220 Ready to start TLS")
                Dim lo_Ssl As New SslStream(po_Stream, False)
                lo_Ssl.AuthenticateAsServer(so_Cert, False, System.Security.Authentication.SslProtocols.Tls Or System.Security.Authentication.SslProtocols.Tls11 Or System.Security.Authentication.SslProtocols.Tls12, False)
                lo_Reader = New StreamReader(lo_Ssl, Text.Encoding.ASCII)
                lo_Writer = New StreamWriter(lo_Ssl, Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                lb_Tls = True
            ElseIf ls_Cmd.StartsWith("DATA") Then
                lo_Writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                Dim lo_Data As New Text.StringBuilder
                Do
                    Dim ls_Data = lo_Reader.ReadLine()
                    If ls_Data Is Nothing OrElse ls_Data = "." Then Exit Do
                    lo_Data.AppendLine(ls_Data)
                Loop
                SyncLock Messages
                    Messages.Add(lo_Data.ToString())
                End SyncLock
                lo_Writer.WriteLine("250 OK queued")
            ElseIf ls_Cmd.StartsWith("QUIT") Then
                lo_Writer.WriteLine("221 Bye")
                Exit Do
            Else
                lo_Writer.WriteLine("250 OK")
            End If
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        wo_Listener.Stop()
    End Sub

End Class

''' <summary>Answers every request on http://localhost:port/ with "OK" and records its path and query, unescaped, and
''' its query as the listener parses it (Queries).</summary>
Public Class HttpSink
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Requests As New List(Of String)
    Public ReadOnly Queries As New List(Of Specialized.NameValueCollection)
    Private ReadOnly wo_Listener As New HttpListener

    Public Sub New()
        Dim lo_Free As New TcpListener(IPAddress.Loopback, 0)
        lo_Free.Start()
        Port = CType(lo_Free.LocalEndpoint, IPEndPoint).Port
        lo_Free.Stop()
        wo_Listener.Prefixes.Add("http://localhost:" & Port & "/")
        wo_Listener.Start()
        Dim lo_Thread As New Thread(AddressOf wp_Serve) With {.IsBackground = True}
        lo_Thread.Start()
    End Sub

    Private Sub wp_Serve()
        Try
            Do
                Dim lo_Context = wo_Listener.GetContext()
                SyncLock Requests
                    Requests.Add(Uri.UnescapeDataString(lo_Context.Request.Url.PathAndQuery))
                    Queries.Add(lo_Context.Request.QueryString)
                End SyncLock
                Dim lo_Bytes = Text.Encoding.ASCII.GetBytes("OK")
                lo_Context.Response.OutputStream.Write(lo_Bytes, 0, lo_Bytes.Length)
                lo_Context.Response.Close()
            Loop
        Catch ex As Exception
            ' Listener stopped.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        wo_Listener.Stop()
    End Sub

End Class

''' <summary>A local FTP server (python3-pyftpdlib) on 127.0.0.1 sharing a scratch folder, for user "qtftp" /
''' "secret"; Log holds its log lines (one per command and transfer). Killed on Dispose.</summary>
Public Class FtpServer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "qt_ftp_" & Guid.NewGuid().ToString("N"))).FullName
    Public ReadOnly Log As New List(Of String)
    Private ReadOnly wo_Process As Process

    Public Sub New()
        Dim lo_Free As New TcpListener(IPAddress.Loopback, 0)
        lo_Free.Start()
        Port = CType(lo_Free.LocalEndpoint, IPEndPoint).Port
        lo_Free.Stop()
        wo_Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & Port & " -u qtftp -P secret -w -d " & Folder) With {
            .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        AddHandler wo_Process.ErrorDataReceived, Sub(s, e)
                                                     If e.Data Is Nothing Then Exit Sub
                                                     SyncLock Log
                                                         Log.Add(e.Data)
                                                     End SyncLock
                                                 End Sub
        wo_Process.BeginErrorReadLine()
        For li = 1 To 100
            Try
                Using lo_Client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not wo_Process.HasExited Then wo_Process.Kill()
        wo_Process.WaitForExit()
    End Sub

End Class

''' <summary>Opening the control-panel screens as the program does, and answering its input boxes.</summary>
Public Module CpUi

    ''' <summary>Clicks a key of frmMain's menu, as the menu tests do.</summary>
    Public Sub ClickMenu(ps_Key As String)
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(lo_Menu.Tools(ps_Key)))
    End Sub

    ''' <summary>Runs a button's Click handler (the Control Panel's tabs are not all shown, so PerformClick would not fire).</summary>
    Public Sub Press(po_Form As Object, ps_Button As String)
        Invoke(po_Form, ps_Button & "_Click", Member(po_Form, ps_Button), EventArgs.Empty)
    End Sub

    Public Function Ctl(Of T)(po_Form As Object, ps_Name As String) As T
        Return DirectCast(Member(po_Form, ps_Name), T)
    End Function

    ''' <summary>Types the given answers, in turn, into the input boxes (any modal form with a text box) and presses OK.</summary>
    Public Function Answers(ParamArray ps_Answers() As Func(Of String)) As Action(Of Form)
        Dim li_Next As Integer = 0
        Return Sub(po_Form)
                   Dim lo_Box = wf_Find(Of TextBox)(po_Form)
                   If lo_Box Is Nothing OrElse li_Next >= ps_Answers.Length Then po_Form.DialogResult = DialogResult.Cancel : Exit Sub
                   lo_Box.Text = ps_Answers(li_Next)()
                   li_Next += 1
                   If po_Form.AcceptButton IsNot Nothing Then po_Form.AcceptButton.PerformClick() Else po_Form.DialogResult = DialogResult.OK
               End Sub
    End Function

    Private Function wf_Find(Of T As Control)(po_Parent As Control) As T
        For Each lo_Child As Control In po_Parent.Controls
            If TypeOf lo_Child Is T Then Return DirectCast(lo_Child, T)
            Dim lo_Found = wf_Find(Of T)(lo_Child)
            If lo_Found IsNot Nothing Then Return lo_Found
        Next
        Return Nothing
    End Function

    ''' <summary>The 4-digit one-time code in the last message a sink received.</summary>
    Public Function Otp(ps_Text As String) As String
        Return Text.RegularExpressions.Regex.Match(ps_Text, "OTP is (\d{4})").Groups(1).Value
    End Function

    Public Function Setting(pl_ID As Integer, ps_Column As String) As Object
        Return clsDataStore.Access.GetSingleValue("SELECT " & ps_Column & " FROM SystemSettingsChild WHERE sscID = " & pl_ID)
    End Function

End Module
