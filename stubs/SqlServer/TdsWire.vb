' SQL Server stand-in: byte-level writer of TDS response tokens and reader of RPC parameters.
Imports System.IO
Imports System.Text
Imports System.Data.SqlTypes

''' <summary>
''' Writes TDS response tokens into a growing memory buffer, and TdsReader decodes RPC parameter
''' values from a byte array by advancing Pos; every DONE token gets DONE_MORE, which ToArray clears
''' when the last one ends the buffer.
''' </summary>
Public Class TdsWriter
    Private ReadOnly mo_Buf As New MemoryStream()
    Private ml_LastDone As Long = -1

    Public ReadOnly Property HasDone As Boolean
        Get
            Return ml_LastDone >= 0
        End Get
    End Property

    Public Sub Byte1(b As Byte)
        mo_Buf.WriteByte(b)
    End Sub
    Public Sub Bytes(b As Byte())
        mo_Buf.Write(b, 0, b.Length)
    End Sub
    Public Sub UShortLE(v As Integer)
        Byte1(CByte(v And &HFF)) : Byte1(CByte((v >> 8) And &HFF))
    End Sub
    Public Sub UShortBE(v As Integer)
        Byte1(CByte((v >> 8) And &HFF)) : Byte1(CByte(v And &HFF))
    End Sub
    Public Sub Int32LE(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub BVarChar(s As String)
        Byte1(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        UShortLE(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>ENVCHANGE with string values (database, language, packet size).</summary>
    Public Sub EnvChange(ll_Type As Byte, ls_New As String, ls_Old As String)
        Byte1(&HE3) : UShortLE(3 + (ls_New.Length + ls_Old.Length) * 2) : Byte1(ll_Type)
        BVarChar(ls_New) : BVarChar(ls_Old)
    End Sub

    Public Sub ErrorToken(ll_Number As Integer, ls_Message As String, Optional ll_Class As Byte = 16, Optional ll_State As Byte = 1)
        ' The error token always names the server localhost and sends an empty procedure name and
        ' line number 1, unlike SQL Server, which reports its own name and the procedure and line
        ' that raised the error.
        Dim ls_Server = "localhost"
        Byte1(&HAA)
        UShortLE(4 + 1 + 1 + 2 + ls_Message.Length * 2 + 1 + ls_Server.Length * 2 + 1 + 4)
        Int32LE(ll_Number) : Byte1(ll_State) : Byte1(ll_Class)
        UsVarChar(ls_Message) : BVarChar(ls_Server) : Byte1(0) : Int32LE(1)
    End Sub

    ''' <summary>DONE / DONEPROC / DONEINPROC. DONE_MORE is set on all but the last one (see ToArray).</summary>
    Public Sub Done(ll_Status As Integer, ll_CurCmd As Integer, ll_Rows As Long, ll_Token As Byte)
        Byte1(ll_Token)
        ml_LastDone = mo_Buf.Position
        UShortLE(ll_Status Or 1) : UShortLE(ll_CurCmd) : Bytes(BitConverter.GetBytes(ll_Rows))
    End Sub

    Public Function ToArray() As Byte()
        Dim lb_Data = mo_Buf.ToArray()
        If ml_LastDone >= 0 AndAlso ml_LastDone + 12 = lb_Data.Length Then lb_Data(CInt(ml_LastDone)) = CByte(lb_Data(CInt(ml_LastDone)) And &HFE)
        Return lb_Data
    End Function
End Class

Public Class TdsReader
    Private ReadOnly mb_Data As Byte()
    Public Pos As Integer

    Public Sub New(lb_Data As Byte(), ll_Start As Integer)
        mb_Data = lb_Data
        Pos = ll_Start
    End Sub

    Public ReadOnly Property Length As Integer
        Get
            Return mb_Data.Length
        End Get
    End Property
    Public Function Peek() As Byte
        Return mb_Data(Pos)
    End Function
    Public Function Byte1() As Byte
        Pos += 1
        Return mb_Data(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(mb_Data, Pos - 2)
    End Function
    Public Function Int32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(mb_Data, Pos - 4)
    End Function
    Public Function Take(ll_Count As Integer) As Byte()
        Dim lb_B(ll_Count - 1) As Byte
        Array.Copy(mb_Data, Pos, lb_B, 0, ll_Count)
        Pos += ll_Count
        Return lb_B
    End Function
    Public Function Chars(ll_Count As Integer) As String
        Return Encoding.Unicode.GetString(Take(ll_Count * 2))
    End Function

    ''' <summary>Reads an RPC parameter's TYPE_INFO and value; Nothing for NULL.</summary>
    Public Function TypedValue() As Object
        Dim ll_Type = Byte1()
        Select Case ll_Type
            Case &H1F : Return Nothing
            Case &H30 : Return CInt(Byte1())
            Case &H32 : Return Byte1() <> 0
            Case &H34 : Return CInt(BitConverter.ToInt16(Take(2), 0))
            Case &H38 : Return Int32()
            Case &H7F : Return BitConverter.ToInt64(Take(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(Take(4), 0))
            Case &H3E : Return BitConverter.ToDouble(Take(8), 0)
            Case &H3D : Return wf_DateTime(Take(8), 8)
            Case &H3A : Return wf_DateTime(Take(4), 4)
            Case &H3C : Return wf_Money(Take(8), 8)
            Case &H7A : Return wf_Money(Take(4), 4)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                Byte1()
                Dim ll_Len = Byte1()
                If ll_Len = 0 Then Return Nothing
                Dim lb_V = Take(ll_Len)
                Select Case ll_Type
                    Case &H26
                        Select Case ll_Len
                            Case 1 : Return CInt(lb_V(0))
                            Case 2 : Return CInt(BitConverter.ToInt16(lb_V, 0))
                            Case 4 : Return BitConverter.ToInt32(lb_V, 0)
                            Case Else : Return BitConverter.ToInt64(lb_V, 0)
                        End Select
                    Case &H68 : Return lb_V(0) <> 0
                    Case &H6D : Return If(ll_Len = 4, CDbl(BitConverter.ToSingle(lb_V, 0)), BitConverter.ToDouble(lb_V, 0))
                    Case &H6E : Return wf_Money(lb_V, ll_Len)
                    Case &H6F : Return wf_DateTime(lb_V, ll_Len)
                    Case Else : Return New Guid(lb_V).ToString()
                End Select
            Case &H6A, &H6C, &H37, &H3F
                Byte1()
                Dim ll_Prec = Byte1()
                Dim ll_Scale = Byte1()
                Dim ll_Len = Byte1()
                If ll_Len = 0 Then Return Nothing
                Dim lb_Positive = Byte1() = 1
                Dim lb_Mag = Take(ll_Len - 1)
                Dim ll_Parts(3) As Integer
                For i = 0 To lb_Mag.Length - 1
                    ll_Parts(i \ 4) = ll_Parts(i \ 4) Or (CInt(lb_Mag(i)) << (8 * (i Mod 4)))
                Next
                Return New SqlDecimal(ll_Prec, ll_Scale, lb_Positive, ll_Parts).Value
            Case &H28
                Dim ll_Len = Byte1()
                If ll_Len = 0 Then Return Nothing
                Return New Date(1, 1, 1).AddDays(wf_UInt(Take(3)))
            Case &H29, &H2A, &H2B
                Dim ll_Scale = Byte1()
                Dim ll_Len = Byte1()
                If ll_Len = 0 Then Return Nothing
                Dim ll_TimeLen = If(ll_Scale <= 2, 3, If(ll_Scale <= 4, 4, 5))
                Dim lo_Time = TimeSpan.FromTicks(CLng(wf_UInt(Take(ll_TimeLen)) * Math.Pow(10, 7 - ll_Scale)))
                If ll_Type = &H29 Then Take(ll_Len - ll_TimeLen) : Return lo_Time
                Dim ldt_V = New Date(1, 1, 1).AddDays(wf_UInt(Take(3))).Add(lo_Time)
                ' The two offset bytes are dropped, so a datetimeoffset comes back as the bare UTC
                ' date and time, whereas SQL Server keeps the offset.
                If ll_Type = &H2B Then Take(2)
                Return ldt_V
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF
                Dim ll_Max = U16()
                Dim lb_Text = ll_Type = &HE7 OrElse ll_Type = &HEF OrElse ll_Type = &HA7 OrElse ll_Type = &HAF
                ' The collation is skipped and char or varchar text is read as Latin1, whereas SQL
                ' Server decodes it by the collation's code page.
                If lb_Text Then Take(5)
                Dim lb_V As Byte()
                If ll_Max = &HFFFF Then
                    lb_V = wf_Plp()
                Else
                    Dim ll_Len = U16()
                    lb_V = If(ll_Len = &HFFFF, Nothing, Take(ll_Len))
                End If
                If lb_V Is Nothing Then Return Nothing
                If ll_Type = &HE7 OrElse ll_Type = &HEF Then Return Encoding.Unicode.GetString(lb_V)
                If lb_Text Then Return Encoding.Latin1.GetString(lb_V)
                Return lb_V
            Case &H22, &H23, &H63
                Int32()
                If ll_Type <> &H22 Then Take(5)
                Dim ll_Len = Int32()
                If ll_Len = -1 Then Return Nothing
                Dim lb_V = Take(ll_Len)
                If ll_Type = &H63 Then Return Encoding.Unicode.GetString(lb_V)
                If ll_Type = &H23 Then Return Encoding.Latin1.GetString(lb_V)
                Return lb_V
        End Select
        ' Types not listed above, such as xml, sql_variant or table-valued parameters, throw here,
        ' while SQL Server accepts them.
        Throw New NotSupportedException("Unsupported parameter type 0x" & Hex(ll_Type) & ".")
    End Function

    Private Function wf_Plp() As Byte()
        Dim ll_Total = BitConverter.ToUInt64(Take(8), 0)
        If ll_Total = ULong.MaxValue Then Return Nothing
        Dim lo_Out As New MemoryStream()
        Do
            Dim ll_Chunk = Int32()
            If ll_Chunk = 0 Then Exit Do
            lo_Out.Write(Take(ll_Chunk), 0, ll_Chunk)
        Loop
        Return lo_Out.ToArray()
    End Function

    Private Shared Function wf_UInt(lb_V As Byte()) As Long
        Dim ll_V As Long = 0
        For i = lb_V.Length - 1 To 0 Step -1
            ll_V = (ll_V << 8) Or lb_V(i)
        Next
        Return ll_V
    End Function

    Private Shared Function wf_DateTime(lb_V As Byte(), ll_Len As Integer) As Date
        If ll_Len = 4 Then Return New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(lb_V, 0)).AddMinutes(BitConverter.ToUInt16(lb_V, 2))
        Dim ll_Days = BitConverter.ToInt32(lb_V, 0)
        Dim ll_Ticks = BitConverter.ToUInt32(lb_V, 4)
        Return New Date(1900, 1, 1).AddDays(ll_Days).AddMilliseconds(Math.Round(ll_Ticks * 10 / 3.0))
    End Function

    Private Shared Function wf_Money(lb_V As Byte(), ll_Len As Integer) As Decimal
        If ll_Len = 4 Then Return BitConverter.ToInt32(lb_V, 0) / 10000D
        Dim ll_V As Long = (CLng(BitConverter.ToInt32(lb_V, 0)) << 32) Or BitConverter.ToUInt32(lb_V, 4)
        Return ll_V / 10000D
    End Function
End Class
