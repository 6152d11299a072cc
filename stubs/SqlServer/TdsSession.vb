' SQL Server stand-in: one client connection. Reads TDS messages (pre-login, login7, SQL batch,
' RPC sp_executesql, transaction manager, attention), runs the statements on MariaDB through
' MySqlConnector (after SqlRewriter) and answers with TDS tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Data.SqlTypes
Imports MySqlConnector

''' <summary>
''' Serves one client connection in a loop: each TDS message is reassembled from its packets and
''' dispatched by type to pre-login, login, SQL batch, RPC, transaction-manager or attention
''' handling. The tokens built into a fresh TdsWriter are then sent back, split to the negotiated
''' packet size. Login must come first, because it opens the MariaDB connection that every later
''' request uses and decodes the user and password that backups reuse. The loop ends when the client
''' closes the socket or an exception escapes, including the IOException raised once MariaDB is
''' lost.
''' </summary>
Public Class TdsSession
    Implements IDisposable

    Private ReadOnly mo_Client As TcpClient
    Private ReadOnly mo_Stream As NetworkStream
    Private ReadOnly ms_Socket As String
    Private mo_Conn As MySqlConnection
    Private ms_Database As String = "master"
    Private ml_PacketSize As Integer = 4096
    Private ml_TxnId As Long = 0
    Private mb_InTxn As Boolean = False
    Private ms_User As String = ""
    Private ms_Password As String = ""

    Private Shared ReadOnly COLLATION As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(lo_Client As TcpClient, ls_Socket As String)
        mo_Client = lo_Client
        mo_Stream = lo_Client.GetStream()
        ms_Socket = ls_Socket
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If mo_Conn IsNot Nothing Then mo_Conn.Dispose()
        Catch
        End Try
        mo_Client.Dispose()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim ll_Type As Integer
                Dim lb_Msg As Byte() = wf_ReadMessage(ll_Type)
                If lb_Msg Is Nothing Then Exit Do
                Dim lo_W As New TdsWriter()
                Select Case ll_Type
                    Case &H12 : wp_PreLogin(lo_W)
                    Case &H10
                        If Not wf_Login(lb_Msg, lo_W) Then
                            wp_Send(lo_W)
                            Exit Do
                        End If
                    Case &H1 : wp_SqlBatch(lb_Msg, lo_W)
                    Case &H3 : wp_Rpc(lb_Msg, lo_W)
                    Case &HE : wp_TransactionManager(lb_Msg, lo_W)
                    ' Attention is acknowledged at once without cancelling anything, because each
                    ' request has already run to completion before the next message is read; SQL
                    ' Server would stop the running batch.
                    Case &H6 : lo_W.Done(&H20, 0, 0, &HFD)
                    Case Else
                        lo_W.ErrorToken(4002, "Unsupported TDS message type " & ll_Type & ".")
                        lo_W.Done(2, 0, 0, &HFD)
                End Select
                wp_Send(lo_W)
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        End Try
    End Sub

#Region "Packets"
    Private Function wf_ReadExact(ll_Count As Integer) As Byte()
        Dim lb_Buf(ll_Count - 1) As Byte
        Dim ll_Read As Integer = 0
        While ll_Read < ll_Count
            Dim ll_N = mo_Stream.Read(lb_Buf, ll_Read, ll_Count - ll_Read)
            If ll_N <= 0 Then Return Nothing
            ll_Read += ll_N
        End While
        Return lb_Buf
    End Function

    Private Function wf_ReadMessage(ByRef ll_Type As Integer) As Byte()
        Dim lo_Msg As New MemoryStream()
        Do
            Dim lb_Head = wf_ReadExact(8)
            If lb_Head Is Nothing Then Return Nothing
            ll_Type = lb_Head(0)
            Dim ll_Len As Integer = (CInt(lb_Head(2)) << 8) Or lb_Head(3)
            If ll_Len > 8 Then
                Dim lb_Body = wf_ReadExact(ll_Len - 8)
                If lb_Body Is Nothing Then Return Nothing
                lo_Msg.Write(lb_Body, 0, lb_Body.Length)
            End If
            If (lb_Head(1) And 1) = 1 Then Exit Do
        Loop
        Return lo_Msg.ToArray()
    End Function

    Private Sub wp_Send(lo_W As TdsWriter)
        Dim lb_Data = lo_W.ToArray()
        Dim ll_Max = ml_PacketSize - 8
        Dim ll_Pos = 0
        Dim ll_PacketId = 1
        Do
            Dim ll_Len = Math.Min(ll_Max, lb_Data.Length - ll_Pos)
            Dim lb_Pkt(ll_Len + 7) As Byte
            lb_Pkt(0) = 4
            lb_Pkt(1) = If(ll_Pos + ll_Len >= lb_Data.Length, CByte(1), CByte(0))
            lb_Pkt(2) = CByte(((ll_Len + 8) >> 8) And &HFF)
            lb_Pkt(3) = CByte((ll_Len + 8) And &HFF)
            lb_Pkt(6) = CByte(ll_PacketId And &HFF)
            Array.Copy(lb_Data, ll_Pos, lb_Pkt, 8, ll_Len)
            mo_Stream.Write(lb_Pkt, 0, lb_Pkt.Length)
            ll_Pos += ll_Len
            ll_PacketId += 1
        Loop While ll_Pos < lb_Data.Length
        mo_Stream.Flush()
    End Sub
#End Region

#Region "Login"
    Private Sub wp_PreLogin(lo_W As TdsWriter)
        ' Options: VERSION (6 bytes), ENCRYPTION = NOT_SUP, INSTOPT, THREADID, MARS off.
        Dim lb_Data As Byte() = {11, 0, 0, 0, 0, 0, 2, 0, 0, 0, 0, 0, 0}
        Dim lo_Opts As (Byte, Integer, Integer)() = {(0, 0, 6), (1, 6, 1), (2, 7, 1), (3, 8, 4), (4, 12, 1)}
        Dim ll_Head = lo_Opts.Length * 5 + 1
        For Each lo_O In lo_Opts
            lo_W.Byte1(lo_O.Item1)
            lo_W.UShortBE(ll_Head + lo_O.Item2)
            lo_W.UShortBE(lo_O.Item3)
        Next
        lo_W.Byte1(&HFF)
        lo_W.Bytes(lb_Data)
    End Sub

    Private Shared Function wf_LoginString(lb_Msg As Byte(), ll_At As Integer) As String
        Dim ll_Off = BitConverter.ToUInt16(lb_Msg, ll_At)
        Dim ll_Len = BitConverter.ToUInt16(lb_Msg, ll_At + 2)
        If ll_Len = 0 Then Return ""
        Return Encoding.Unicode.GetString(lb_Msg, ll_Off, ll_Len * 2)
    End Function

    Private Function wf_Login(lb_Msg As Byte(), lo_W As TdsWriter) As Boolean
        Dim lb_Version As Byte() = {lb_Msg(7), lb_Msg(6), lb_Msg(5), lb_Msg(4)}
        Dim ll_Packet = BitConverter.ToInt32(lb_Msg, 8)
        ms_User = wf_LoginString(lb_Msg, 40)
        Dim ll_POff = BitConverter.ToUInt16(lb_Msg, 44)
        Dim ll_PLen = BitConverter.ToUInt16(lb_Msg, 46)
        Dim lb_Pwd(ll_PLen * 2 - 1) As Byte
        For i = 0 To lb_Pwd.Length - 1
            Dim lb_B As Integer = lb_Msg(ll_POff + i) Xor &HA5
            lb_Pwd(i) = CByte(((lb_B And &HF) << 4) Or (lb_B >> 4))
        Next
        ms_Password = Encoding.Unicode.GetString(lb_Pwd)
        Dim ls_Db = wf_LoginString(lb_Msg, 68)
        Try
            mo_Conn = New MySqlConnection(wf_ConnString(ls_Db))
            mo_Conn.Open()
        Catch ex As MySqlException
            If ex.Number = 1049 Then
                lo_W.ErrorToken(4060, "Cannot open database """ & ls_Db & """ requested by the login. The login failed.", 11, 1)
            Else
                lo_W.ErrorToken(18456, "Login failed for user '" & ms_User & "'.", 14, 1)
            End If
            lo_W.Done(2, 0, 0, &HFD)
            Return False
        End Try
        If ls_Db <> "" Then ms_Database = ls_Db
        If ll_Packet >= 512 AndAlso ll_Packet <= 32767 Then ml_PacketSize = ll_Packet
        lo_W.EnvChange(1, ms_Database, "master")
        lo_W.Byte1(&HE3) : lo_W.UShortLE(3 + COLLATION.Length) : lo_W.Byte1(7)
        lo_W.Byte1(CByte(COLLATION.Length)) : lo_W.Bytes(COLLATION) : lo_W.Byte1(0)
        lo_W.EnvChange(2, "us_english", "")
        ' LOGINACK: interface, TDS version, program name, program version.
        Dim ls_Prog = "Microsoft SQL Server"
        lo_W.Byte1(&HAD) : lo_W.UShortLE(1 + 4 + 1 + ls_Prog.Length * 2 + 4)
        lo_W.Byte1(1) : lo_W.Bytes(lb_Version) : lo_W.BVarChar(ls_Prog)
        lo_W.Bytes({11, 0, 0, 0})
        lo_W.EnvChange(4, ml_PacketSize.ToString(), "4096")
        lo_W.Done(0, 0, 0, &HFD)
        Return True
    End Function

    Private Function wf_ConnString(ls_Db As String) As String
        Dim lo_B As New MySqlConnectionStringBuilder()
        lo_B.Server = ms_Socket
        lo_B.ConnectionProtocol = MySqlConnectionProtocol.UnixSocket
        lo_B.UserID = ms_User
        lo_B.Password = ms_Password
        lo_B.Database = ls_Db
        lo_B.Pooling = False
        lo_B.AllowUserVariables = True
        lo_B.ConvertZeroDateTime = True
        lo_B.CharacterSet = "utf8mb4"
        lo_B.DefaultCommandTimeout = 0
        Return lo_B.ConnectionString
    End Function
#End Region

#Region "Requests"
    Private Shared Function wf_SkipHeaders(lb_Msg As Byte()) As Integer
        If lb_Msg.Length < 4 Then Return 0
        Dim ll_Total = BitConverter.ToInt32(lb_Msg, 0)
        If ll_Total >= 4 AndAlso ll_Total <= lb_Msg.Length AndAlso ll_Total < 1024 Then Return ll_Total
        Return 0
    End Function

    Private Sub wp_SqlBatch(lb_Msg As Byte(), lo_W As TdsWriter)
        Dim ll_Start = wf_SkipHeaders(lb_Msg)
        Dim ls_Sql = Encoding.Unicode.GetString(lb_Msg, ll_Start, lb_Msg.Length - ll_Start)
        wp_RunBatch(ls_Sql, New List(Of MySqlParameter), lo_W, False)
    End Sub

    Private Sub wp_Rpc(lb_Msg As Byte(), lo_W As TdsWriter)
        Dim lo_R As New TdsReader(lb_Msg, wf_SkipHeaders(lb_Msg))
        Dim ll_NameLen = lo_R.U16()
        Dim ls_Proc As String
        If ll_NameLen = &HFFFF Then
            ls_Proc = If(lo_R.U16() = 10, "sp_executesql", "?")
        Else
            ls_Proc = lo_R.Chars(ll_NameLen)
        End If
        lo_R.U16()
        Dim lo_Values As New List(Of Object)
        Dim lo_Params As New List(Of MySqlParameter)
        While lo_R.Pos < lo_R.Length AndAlso lo_R.Peek() <> &HFF AndAlso lo_R.Peek() <> &H80
            Dim ls_Name = lo_R.Chars(lo_R.Byte1())
            lo_R.Byte1()
            Dim lo_Value = lo_R.TypedValue()
            lo_Values.Add(lo_Value)
            If lo_Values.Count > 2 Then lo_Params.Add(New MySqlParameter(ls_Name, If(lo_Value, DBNull.Value)))
        End While
        ' Only sp_executesql is served, and any other procedure name gets error 2812 where SQL
        ' Server would run the procedure. The first two values, the statement text and the
        ' parameter declarations, are not bound, so the declared parameter types are ignored.
        If Not String.Equals(ls_Proc, "sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse lo_Values.Count = 0 Then
            lo_W.ErrorToken(2812, "Could not find stored procedure '" & ls_Proc & "'.")
            lo_W.Done(2, 0, 0, &HFE)
            Return
        End If
        wp_RunBatch(CStr(lo_Values(0)), lo_Params, lo_W, True)
    End Sub

    Private Sub wp_TransactionManager(lb_Msg As Byte(), lo_W As TdsWriter)
        Dim lo_R As New TdsReader(lb_Msg, wf_SkipHeaders(lb_Msg))
        Dim ll_Request = lo_R.U16()
        Try
            ' Other requests, such as saving a transaction, fall through to a success DONE with
            ' nothing done, unlike SQL Server.
            Select Case ll_Request
                Case 5 : wp_Transaction("BEGIN", lo_W)
                Case 7 : wp_Transaction("COMMIT", lo_W)
                Case 8 : wp_Transaction("ROLLBACK", lo_W)
            End Select
            lo_W.Done(0, 0, 0, &HFD)
        Catch ex As MySqlException
            ' MariaDB errors are reported as 50000 plus the MariaDB error number rather than as
            ' SQL Server's own numbers, so 1146 becomes 51146.
            lo_W.ErrorToken(50000 + ex.Number, ex.Message)
            lo_W.Done(2, 0, 0, &HFD)
        End Try
    End Sub

    Private Sub wp_Transaction(ls_What As String, lo_W As TdsWriter)
        Using lo_Cmd As New MySqlCommand(If(ls_What = "BEGIN", "START TRANSACTION", ls_What), mo_Conn)
            lo_Cmd.ExecuteNonQuery()
        End Using
        If ls_What = "BEGIN" Then
            ' A second BEGIN still runs START TRANSACTION, which in MariaDB commits the open
            ' transaction, and no new descriptor is sent; SQL Server would nest the transaction
            ' instead.
            If mb_InTxn Then Return
            ml_TxnId += 1
            mb_InTxn = True
            lo_W.Byte1(&HE3) : lo_W.UShortLE(3 + 8) : lo_W.Byte1(8)
            lo_W.Byte1(8) : lo_W.Bytes(BitConverter.GetBytes(ml_TxnId)) : lo_W.Byte1(0)
        ElseIf mb_InTxn Then
            mb_InTxn = False
            lo_W.Byte1(&HE3) : lo_W.UShortLE(3 + 8) : lo_W.Byte1(If(ls_What = "COMMIT", CByte(9), CByte(10)))
            lo_W.Byte1(0) : lo_W.Byte1(8) : lo_W.Bytes(BitConverter.GetBytes(ml_TxnId))
        End If
    End Sub
#End Region

#Region "Execution"
    Private Sub wp_RunBatch(ls_Sql As String, lo_Params As List(Of MySqlParameter), lo_W As TdsWriter, lb_Rpc As Boolean)
        Dim ll_DoneToken As Byte = If(lb_Rpc, CByte(&HFF), CByte(&HFD))
        For Each ls_Stmt In SqlRewriter.SplitStatements(ls_Sql)
            If Not wf_RunStatement(ls_Stmt, lo_Params, lo_W, ll_DoneToken) Then Exit For
        Next
        If lb_Rpc Then
            lo_W.Byte1(&H79) : lo_W.Int32LE(0)
            lo_W.Done(0, 0, 0, &HFE)
        ElseIf Not lo_W.HasDone Then
            lo_W.Done(0, 0, 0, &HFD)
        End If
    End Sub

    Private Function wf_RunStatement(ls_Stmt As String, lo_Params As List(Of MySqlParameter), lo_W As TdsWriter, ll_DoneToken As Byte) As Boolean
        Dim lo_S As SqlRewriter.Statement
        Try
            lo_S = SqlRewriter.Rewrite(ls_Stmt)
            Select Case lo_S.Kind
                Case SqlRewriter.Kind.Ignore
                    Return True
                Case SqlRewriter.Kind.Begin, SqlRewriter.Kind.Commit, SqlRewriter.Kind.Rollback
                    wp_Transaction(If(lo_S.Kind = SqlRewriter.Kind.Begin, "BEGIN", If(lo_S.Kind = SqlRewriter.Kind.Commit, "COMMIT", "ROLLBACK")), lo_W)
                    lo_W.Done(0, 0, 0, ll_DoneToken)
                    Return True
                Case SqlRewriter.Kind.Use
                    mo_Conn.ChangeDatabase(lo_S.Text)
                    lo_W.EnvChange(1, lo_S.Text, ms_Database)
                    ms_Database = lo_S.Text
                    lo_W.Done(0, 0, 0, ll_DoneToken)
                    Return True
                Case SqlRewriter.Kind.Backup
                    wp_Backup(lo_S.Text, lo_S.Arg)
                    lo_W.Done(0, 0, 0, ll_DoneToken)
                    Return True
                Case SqlRewriter.Kind.IfExists
                    Dim lb_Exists As Boolean
                    Using lo_Cmd As New MySqlCommand(lo_S.Text, mo_Conn)
                        For Each lo_P In lo_Params
                            lo_Cmd.Parameters.Add(lo_P.Clone())
                        Next
                        lb_Exists = Convert.ToInt64(lo_Cmd.ExecuteScalar()) <> 0
                    End Using
                    If lb_Exists = lo_S.Negate Then Return True
                    Return wf_RunStatement(lo_S.Arg, lo_Params, lo_W, ll_DoneToken)
            End Select
            Using lo_Cmd As New MySqlCommand(lo_S.Text, mo_Conn)
                For Each lo_P In lo_Params
                    lo_Cmd.Parameters.Add(lo_P.Clone())
                Next
                Using lo_Rdr = lo_Cmd.ExecuteReader()
                    Do
                        If lo_Rdr.FieldCount > 0 Then
                            Dim ll_Rows = wf_WriteResult(lo_Rdr, lo_W, lo_S.Text)
                            lo_W.Done(&H10, &HC1, ll_Rows, ll_DoneToken)
                        End If
                    Loop While lo_Rdr.NextResult()
                    If lo_Rdr.RecordsAffected >= 0 AndAlso Not lo_S.Text.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
                        lo_W.Done(&H10, 0, lo_Rdr.RecordsAffected, ll_DoneToken)
                    ElseIf Not lo_W.HasDone Then
                        lo_W.Done(0, 0, 0, ll_DoneToken)
                    End If
                End Using
            End Using
            Return True
        Catch ex As MySqlException
            lo_W.ErrorToken(50000 + ex.Number, ex.Message)
            lo_W.Done(2, 0, 0, ll_DoneToken)
            Console.Error.WriteLine("FAILED: " & ls_Stmt & " -- " & ex.Message)
            If mo_Conn.State <> ConnectionState.Open Then Throw New IOException("MariaDB connection lost.", ex)
            Return False
        Catch ex As Exception
            lo_W.ErrorToken(50000, ex.Message)
            lo_W.Done(2, 0, 0, ll_DoneToken)
            Console.Error.WriteLine("FAILED: " & ls_Stmt & " -- " & ex.ToString())
            ' MariaDB went away: drop the client too, as a restarted server would, so its pool reconnects.
            If mo_Conn.State <> ConnectionState.Open Then Throw New IOException("MariaDB connection lost.", ex)
            Return False
        End Try
    End Function

    Private Sub wp_Backup(ls_Db As String, ls_File As String)
        ls_File = ls_File.Replace("\"c, "/"c)
        Dim ls_Dir = Path.GetDirectoryName(ls_File)
        If ls_Dir <> "" Then Directory.CreateDirectory(ls_Dir)
        ' BACKUP DATABASE writes a mariadb-dump SQL script to the given path, not a file in SQL
        ' Server's backup format.
        Dim lo_Start As New ProcessStartInfo("mariadb-dump")
        For Each ls_Arg In {"--socket=" & ms_Socket, "--user=" & ms_User, "--password=" & ms_Password, "--single-transaction", "--result-file=" & ls_File, ls_Db}
            lo_Start.ArgumentList.Add(ls_Arg)
        Next
        lo_Start.RedirectStandardError = True
        Using lo_P = Process.Start(lo_Start)
            Dim ls_Err = lo_P.StandardError.ReadToEnd()
            lo_P.WaitForExit()
            If lo_P.ExitCode <> 0 Then Throw New IOException("BACKUP DATABASE failed: " & ls_Err)
        End Using
    End Sub
#End Region

#Region "Result sets"
    ' TDS column kinds written by the stand-in.
    Private Enum Col
        Int1
        Int2
        Int4
        Int8
        Bit
        Dec
        Flt
        DateTime
        NVar
        NVarMax
        Bin
        BinMax
    End Enum

    Private Function wf_WriteResult(lo_Rdr As MySqlDataReader, lo_W As TdsWriter, ls_Sql As String) As Long
        Dim lo_Schema = lo_Rdr.GetColumnSchema()
        Dim ll_N = lo_Schema.Count
        Dim lo_Kinds(ll_N - 1) As Col
        Dim ll_Scale(ll_N - 1) As Integer
        lo_W.Byte1(&H81) : lo_W.UShortLE(ll_N)
        For i = 0 To ll_N - 1
            Dim lo_C = CType(lo_Schema(i), MySqlDbColumn)
            Dim ll_Size = If(lo_C.ColumnSize, 0)
            lo_W.Int32LE(0)
            lo_W.UShortLE(&H9)
            Select Case lo_C.ProviderType
                Case MySqlDbType.Byte, MySqlDbType.UByte, MySqlDbType.Int16
                    lo_Kinds(i) = Col.Int2 : lo_W.Bytes({&H26, 2})
                Case MySqlDbType.UInt16, MySqlDbType.Int24, MySqlDbType.UInt24, MySqlDbType.Int32, MySqlDbType.Year, MySqlDbType.Null
                    lo_Kinds(i) = Col.Int4 : lo_W.Bytes({&H26, 4})
                Case MySqlDbType.UInt32, MySqlDbType.Int64, MySqlDbType.UInt64
                    lo_Kinds(i) = Col.Int8 : lo_W.Bytes({&H26, 8})
                Case MySqlDbType.Bool, MySqlDbType.Bit
                    lo_Kinds(i) = Col.Bit : lo_W.Bytes({&H68, 1})
                Case MySqlDbType.Decimal, MySqlDbType.NewDecimal
                    Dim ll_Prec = Math.Min(38, Math.Max(1, If(lo_C.NumericPrecision, 38)))
                    ll_Scale(i) = Math.Min(ll_Prec, If(lo_C.NumericScale, 0))
                    lo_Kinds(i) = Col.Dec : lo_W.Bytes({&H6A, 17, CByte(ll_Prec), CByte(ll_Scale(i))})
                Case MySqlDbType.Double, MySqlDbType.Float
                    lo_Kinds(i) = Col.Flt : lo_W.Bytes({&H6D, 8})
                Case MySqlDbType.DateTime, MySqlDbType.Date, MySqlDbType.Timestamp, MySqlDbType.Newdate, MySqlDbType.Time
                    ' Every date and time type, TIME included, goes out as the 8-byte legacy
                    ' datetime, where SQL Server would send date, time or datetime2 for such
                    ' columns.
                    lo_Kinds(i) = Col.DateTime : lo_W.Bytes({&H6F, 8})
                Case MySqlDbType.Blob, MySqlDbType.TinyBlob, MySqlDbType.MediumBlob, MySqlDbType.LongBlob, MySqlDbType.Binary, MySqlDbType.VarBinary, MySqlDbType.Geometry
                    If ll_Size > 0 AndAlso ll_Size <= 8000 Then
                        lo_Kinds(i) = Col.Bin : lo_W.Byte1(&HA5) : lo_W.UShortLE(ll_Size)
                    Else
                        lo_Kinds(i) = Col.BinMax : lo_W.Byte1(&HA5) : lo_W.UShortLE(&HFFFF)
                    End If
                Case Else
                    If ll_Size > 0 AndAlso ll_Size <= 4000 Then
                        lo_Kinds(i) = Col.NVar : lo_W.Byte1(&HE7) : lo_W.UShortLE(ll_Size * 2)
                    Else
                        lo_Kinds(i) = Col.NVarMax : lo_W.Byte1(&HE7) : lo_W.UShortLE(&HFFFF)
                    End If
                    lo_W.Bytes(COLLATION)
            End Select
            ' An expression with no alias has no name in SQL Server (SqlClient calls it Column1...); MariaDB names it
            ' by its text.
            Dim ls_Name = lo_C.ColumnName
            If ls_Name.Contains("(") AndAlso Not {"[", "'", """", "`"}.Any(Function(q) ls_Sql.Contains(q & ls_Name)) Then ls_Name = ""
            lo_W.BVarChar(Left(ls_Name, 128))
        Next
        Dim ll_Rows As Long = 0
        While lo_Rdr.Read()
            ll_Rows += 1
            lo_W.Byte1(&HD1)
            For i = 0 To ll_N - 1
                Dim lo_V As Object = If(lo_Rdr.IsDBNull(i), Nothing, lo_Rdr.GetValue(i))
                wp_WriteValue(lo_W, lo_Kinds(i), ll_Scale(i), lo_V)
            Next
        End While
        Return ll_Rows
    End Function

    Private Shared Sub wp_WriteValue(lo_W As TdsWriter, ll_Kind As Col, ll_Scale As Integer, lo_V As Object)
        If TypeOf lo_V Is TimeSpan Then lo_V = New Date(1900, 1, 1).Add(CType(lo_V, TimeSpan))
        ' Dates before 1753, which legacy datetime cannot hold, are sent as NULL instead of
        ' raising an error.
        If TypeOf lo_V Is Date AndAlso CDate(lo_V).Year < 1753 Then lo_V = Nothing
        Select Case ll_Kind
            Case Col.Int2, Col.Int4, Col.Int8
                Dim ll_Len = If(ll_Kind = Col.Int2, 2, If(ll_Kind = Col.Int4, 4, 8))
                If lo_V Is Nothing Then lo_W.Byte1(0) : Return
                lo_W.Byte1(CByte(ll_Len))
                Dim ll_V As Long = If(TypeOf lo_V Is Boolean, If(CBool(lo_V), 1L, 0L), Convert.ToInt64(lo_V))
                lo_W.Bytes(BitConverter.GetBytes(ll_V).Take(ll_Len).ToArray())
            Case Col.Bit
                If lo_V Is Nothing Then lo_W.Byte1(0) : Return
                lo_W.Byte1(1) : lo_W.Byte1(If(Convert.ToBoolean(lo_V), CByte(1), CByte(0)))
            Case Col.Dec
                If lo_V Is Nothing Then lo_W.Byte1(0) : Return
                Dim lo_D As New SqlDecimal(Convert.ToDecimal(lo_V))
                lo_D = SqlDecimal.AdjustScale(lo_D, ll_Scale - lo_D.Scale, True)
                lo_W.Byte1(17) : lo_W.Byte1(If(lo_D.IsPositive, CByte(1), CByte(0)))
                For Each ll_Part In lo_D.Data
                    lo_W.Int32LE(ll_Part)
                Next
            Case Col.Flt
                If lo_V Is Nothing Then lo_W.Byte1(0) : Return
                lo_W.Byte1(8) : lo_W.Bytes(BitConverter.GetBytes(Convert.ToDouble(lo_V)))
            Case Col.DateTime
                If lo_V Is Nothing Then lo_W.Byte1(0) : Return
                Dim ldt_V = CDate(lo_V)
                Dim ll_Days = CInt((ldt_V.Date - New Date(1900, 1, 1)).TotalDays)
                Dim ll_Ticks = CLng(Math.Round(ldt_V.TimeOfDay.TotalMilliseconds * 0.3))
                If ll_Ticks >= 25920000 Then ll_Ticks = 25919999
                lo_W.Byte1(8) : lo_W.Int32LE(ll_Days) : lo_W.Int32LE(CInt(ll_Ticks))
            Case Col.NVar, Col.Bin
                If lo_V Is Nothing Then lo_W.UShortLE(&HFFFF) : Return
                Dim lb_B = wf_Bytes(lo_V, ll_Kind = Col.Bin)
                lo_W.UShortLE(lb_B.Length) : lo_W.Bytes(lb_B)
            Case Col.NVarMax, Col.BinMax
                If lo_V Is Nothing Then lo_W.Bytes(BitConverter.GetBytes(-1L)) : Return
                Dim lb_B = wf_Bytes(lo_V, ll_Kind = Col.BinMax)
                lo_W.Bytes(BitConverter.GetBytes(CLng(lb_B.Length)))
                If lb_B.Length > 0 Then lo_W.Int32LE(lb_B.Length) : lo_W.Bytes(lb_B)
                lo_W.Int32LE(0)
        End Select
    End Sub

    Private Shared Function wf_Bytes(lo_V As Object, lb_Binary As Boolean) As Byte()
        If lb_Binary AndAlso TypeOf lo_V Is Byte() Then Return CType(lo_V, Byte())
        If lb_Binary Then Return Encoding.UTF8.GetBytes(Convert.ToString(lo_V, Globalization.CultureInfo.InvariantCulture))
        If TypeOf lo_V Is Byte() Then Return Encoding.Unicode.GetBytes(Encoding.UTF8.GetString(CType(lo_V, Byte())))
        If TypeOf lo_V Is Date Then Return Encoding.Unicode.GetBytes(CDate(lo_V).ToString("yyyy-MM-dd HH:mm:ss"))
        Return Encoding.Unicode.GetBytes(Convert.ToString(lo_V, Globalization.CultureInfo.InvariantCulture))
    End Function
#End Region

End Class
