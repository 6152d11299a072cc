' SQL Server stand-in: listens on loopback TCP port 1433 (IPv4 and IPv6) and serves each
' System.Data.SqlClient connection with a TdsSession that runs its statements on MariaDB.
Imports System.Net
Imports System.Net.Sockets

Module Program

    Sub Main(args As String())
        Dim ls_Socket As String = Environment.GetEnvironmentVariable("QT_MARIADB_SOCKET")
        If String.IsNullOrEmpty(ls_Socket) Then ls_Socket = "/tmp/qt-mariadb/mysqld.sock"
        If args.Length = 3 AndAlso args(0) = "--script" Then
            wp_RunScript(ls_Socket, args(1), args(2))
            Return
        End If
        Dim ll_Port As Integer = 1433
        If args.Length > 0 Then ll_Port = CInt(args(0))
        Dim lo_Listeners As New List(Of TcpListener)
        ' Binds only the loopback addresses, so unlike a SQL Server instance it cannot be reached
        ' from other machines.
        For Each lo_Address In {IPAddress.Loopback, IPAddress.IPv6Loopback}
            Try
                Dim lo_Listener As New TcpListener(lo_Address, ll_Port)
                lo_Listener.Start()
                lo_Listeners.Add(lo_Listener)
            Catch ex As SocketException
                Console.Error.WriteLine("Cannot listen on " & lo_Address.ToString() & ": " & ex.Message)
            End Try
        Next
        If lo_Listeners.Count = 0 Then Environment.Exit(1)
        Console.WriteLine("SQL Server stand-in listening on port " & ll_Port & ", MariaDB socket " & ls_Socket)
        Dim lo_Tasks As New List(Of Task)
        For Each lo_Listener In lo_Listeners
            Dim lo_L = lo_Listener
            lo_Tasks.Add(Task.Run(Sub() wp_AcceptLoop(lo_L, ls_Socket)))
        Next
        Task.WaitAll(lo_Tasks.ToArray())
    End Sub

    ''' <summary>Runs a T-SQL script (batches separated by GO lines) on a database, as root over the socket:
    ''' start.sh makes the program's database from its shipped script this way when it is missing.</summary>
    Private Sub wp_RunScript(ls_Socket As String, ls_File As String, ls_Db As String)
        Using lo_Conn As New MySqlConnector.MySqlConnection("Server=" & ls_Socket & ";Protocol=Unix;User ID=root;Database=" & ls_Db)
            lo_Conn.Open()
            For Each ls_Batch In Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(ls_File), "^\s*GO\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
                For Each ls_Stmt In SqlRewriter.SplitStatements(ls_Batch)
                    Dim lo_S = SqlRewriter.Rewrite(ls_Stmt)
                    ' Statements of any kind other than plain SQL (USE, BACKUP, transactions, IF
                    ' EXISTS) are skipped in a script, where SQL Server would run them.
                    If lo_S.Kind = SqlRewriter.Kind.Sql AndAlso lo_S.Text.Trim() <> "" Then
                        Using lo_Cmd As New MySqlConnector.MySqlCommand(lo_S.Text, lo_Conn)
                            lo_Cmd.ExecuteNonQuery()
                        End Using
                    End If
                Next
            Next
        End Using
    End Sub

    Private Sub wp_AcceptLoop(lo_Listener As TcpListener, ls_Socket As String)
        Do
            Dim lo_Client As TcpClient = lo_Listener.AcceptTcpClient()
            lo_Client.NoDelay = True
            Task.Run(Sub()
                         Using lo_Session As New TdsSession(lo_Client, ls_Socket)
                             lo_Session.Run()
                         End Using
                     End Sub)
        Loop
    End Sub

End Module
