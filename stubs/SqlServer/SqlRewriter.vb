' SQL Server stand-in: splits a T-SQL batch into statements and rewrites the T-SQL forms that
' the program's statements use and MariaDB lacks (TOP n, '+' joining strings, ISNULL, GETDATE,
' DATENAME/DATEPART/DATEDIFF/DATEADD, CONVERT/CAST, LEN, [names], N'..', IDENTITY and T-SQL
' column types in CREATE TABLE, SCOPE_IDENTITY/@@IDENTITY, SELECT .. INTO, USE, BACKUP DATABASE,
' IF [NOT] EXISTS, BEGIN TRAN/COMMIT/ROLLBACK, SET options).
Imports System.Text
Imports System.Text.RegularExpressions

Public Class SqlRewriter

    Public Enum Kind
        Sql
        Ignore
        Use
        Backup
        Begin
        Commit
        Rollback
        IfExists
    End Enum

    Public Class Statement
        Public Kind As Kind = Kind.Sql
        Public Text As String = ""
        Public Arg As String = ""
        Public Negate As Boolean
    End Class

    Private Enum TK
        Ws
        Word
        Ident
        Str
        Num
        Op
        LP
        RP
        Comma
        Semi
        Dot
    End Enum

    Private Class Tok
        Public K As TK
        Public S As String
        Public N As String
        Public Function Up() As String
            Return If(K = TK.Word, S.ToUpperInvariant(), If(K = TK.Ident, N.ToUpperInvariant(), ""))
        End Function
    End Class

    Private Class Item
        Public K As TK
        Public Text As String
        Public Orig As String
        Public Up As String = ""
        Public IsCall As Boolean
        Public IsText As Boolean
    End Class

    ' Words that end an operand of '+' and that are never function names.
    Private Shared ReadOnly KEYWORDS As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "FULL",
        "CROSS", "UNION", "ALL", "DISTINCT", "TOP", "GROUP", "ORDER", "BY", "HAVING", "IN", "IS", "LIKE", "BETWEEN",
        "CASE", "WHEN", "THEN", "ELSE", "END", "INSERT", "INTO", "VALUES", "UPDATE", "SET", "DELETE", "EXISTS", "ASC",
        "DESC", "LIMIT", "WITH", "CREATE", "TABLE", "DEFAULT", "PRIMARY", "KEY", "RETURN", "IF"}

    Private Shared ReadOnly TEXTFUNCS As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "CONCAT", "LEFT", "RIGHT", "SUBSTRING", "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "REPLACE", "DATENAME",
        "DATE_FORMAT", "MONTHNAME", "DAYNAME", "SPACE", "REPLICATE"}

    Private Shared ReadOnly STARTERS As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "USE", "BACKUP", "TRUNCATE", "DECLARE", "SELECT",
        "SET", "IF", "BEGIN", "COMMIT", "ROLLBACK", "PRINT", "EXEC", "EXECUTE"}

#Region "Tokens"
    Private Shared Function Tokenize(s As String) As List(Of Tok)
        Dim lo_T As New List(Of Tok)
        Dim i = 0
        While i < s.Length
            Dim c = s(i)
            Dim j = i + 1
            Dim k As TK
            Dim n As String = Nothing
            If Char.IsWhiteSpace(c) Then
                While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                k = TK.Ws
            ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                While j < s.Length AndAlso s(j) <> vbLf(0) : j += 1 : End While
                lo_T.Add(New Tok With {.K = TK.Ws, .S = " "}) : i = j : Continue While
            ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                j = s.IndexOf("*/", j + 1) : j = If(j < 0, s.Length, j + 2)
                lo_T.Add(New Tok With {.K = TK.Ws, .S = " "}) : i = j : Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < s.Length AndAlso s(j) = "'"c) Then
                If c <> "'"c Then i += 1 : j += 1
                Do
                    While j < s.Length AndAlso s(j) <> "'"c : j += 1 : End While
                    If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then j += 2 Else Exit Do
                Loop
                j = Math.Min(j + 1, s.Length)
                k = TK.Str
            ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                Dim lc_Close = If(c = "["c, "]"c, c)
                Dim lo_N As New StringBuilder()
                Do
                    While j < s.Length AndAlso s(j) <> lc_Close : lo_N.Append(s(j)) : j += 1 : End While
                    If j + 1 < s.Length AndAlso s(j + 1) = lc_Close Then lo_N.Append(lc_Close) : j += 2 Else Exit Do
                Loop
                j = Math.Min(j + 1, s.Length)
                k = TK.Ident : n = lo_N.ToString()
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0) : j += 1 : End While
                k = TK.Word
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < s.Length AndAlso Char.IsDigit(s(j))) Then
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < s.Length AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < s.Length AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c) Then
                    j += 2
                    While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                ' T-SQL ends a number at a letter (17AND); MariaDB would read one name.
                If j < s.Length AndAlso Char.IsLetter(s(j)) Then
                    lo_T.Add(New Tok With {.K = TK.Num, .S = s.Substring(i, j - i)})
                    lo_T.Add(New Tok With {.K = TK.Ws, .S = " "}) : i = j : Continue While
                End If
                k = TK.Num
            ElseIf c = "("c Then : k = TK.LP
            ElseIf c = ")"c Then : k = TK.RP
            ElseIf c = ","c Then : k = TK.Comma
            ElseIf c = ";"c Then : k = TK.Semi
            ElseIf c = "."c Then : k = TK.Dot
            Else
                If j < s.Length AndAlso "<>=!".IndexOf(c) >= 0 AndAlso "<>=".IndexOf(s(j)) >= 0 Then j += 1
                k = TK.Op
            End If
            lo_T.Add(New Tok With {.K = k, .S = s.Substring(i, j - i), .N = n})
            i = j
        End While
        Return lo_T
    End Function

    Private Shared Function Match(t As List(Of Tok), i As Integer, b As Integer) As Integer
        Dim d = 0
        For j = i To b - 1
            If t(j).K = TK.LP Then d += 1
            If t(j).K = TK.RP Then d -= 1 : If d = 0 Then Return j
        Next
        Return b - 1
    End Function

    Private Shared Function NextSig(t As List(Of Tok), i As Integer, b As Integer) As Integer
        While i < b AndAlso t(i).K = TK.Ws : i += 1 : End While
        Return i
    End Function

    Private Shared Function Raw(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim lo_S As New StringBuilder()
        For j = a To b - 1 : lo_S.Append(t(j).S) : Next
        Return lo_S.ToString()
    End Function
#End Region

#Region "Statements"
    ''' <summary>Splits a batch at ';' and where a new statement keyword begins at the top level.</summary>
    Public Shared Function SplitStatements(ls_Sql As String) As List(Of String)
        Dim t = Tokenize(ls_Sql)
        Dim lo_Out As New List(Of String)
        Dim ll_Start = 0, d = 0
        Dim ls_Head = "", ls_Prev = ""
        Dim lb_IfPending = False, lb_Values = False
        For i = 0 To t.Count - 1
            Dim lo_T = t(i)
            If lo_T.K = TK.LP Then d += 1
            If lo_T.K = TK.RP Then d -= 1
            If d = 0 AndAlso lo_T.K = TK.Semi Then
                lo_Out.Add(Raw(t, ll_Start, i)) : ll_Start = i + 1 : ls_Head = "" : ls_Prev = "" : Continue For
            End If
            If lo_T.K = TK.Ws Then Continue For
            Dim ls_Up = lo_T.Up()
            If d = 0 AndAlso lo_T.K = TK.Word AndAlso STARTERS.Contains(ls_Up) Then
                Dim lb_Split As Boolean
                If ls_Head = "" Then
                    lb_Split = False
                ElseIf lb_IfPending Then
                    lb_Split = False : lb_IfPending = False : ls_Head = ls_Up
                ElseIf (ls_Prev = "ON" AndAlso (ls_Up = "DELETE" OrElse ls_Up = "UPDATE")) OrElse ls_Prev = "UNION" OrElse ls_Prev = "ALL" Then
                    lb_Split = False
                ElseIf ls_Up = "SELECT" Then
                    lb_Split = Not ((ls_Head = "INSERT" AndAlso Not lb_Values) OrElse (ls_Head = "CREATE" AndAlso ls_Prev = "AS"))
                ElseIf ls_Up = "IF" Then
                    lb_Split = Not {"TABLE", "DATABASE", "VIEW", "INDEX", "USER", "SCHEMA"}.Contains(ls_Prev)
                ElseIf ls_Up = "SET" Then
                    lb_Split = ls_Head <> "UPDATE" AndAlso ls_Prev <> "DELETE" AndAlso ls_Prev <> "UPDATE"
                Else
                    lb_Split = True
                End If
                If lb_Split Then
                    lo_Out.Add(Raw(t, ll_Start, i)) : ll_Start = i : ls_Head = ""
                End If
                If ls_Head = "" Then
                    ls_Head = ls_Up : lb_IfPending = (ls_Up = "IF") : lb_Values = False
                End If
            End If
            If d = 0 AndAlso ls_Up = "VALUES" Then lb_Values = True
            ls_Prev = If(lo_T.K = TK.Word, ls_Up, lo_T.S)
        Next
        lo_Out.Add(Raw(t, ll_Start, t.Count))
        Return lo_Out.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    ''' <summary>Rewrites one statement for MariaDB or tells the session what to do with it.</summary>
    Public Shared Function Rewrite(ls_Stmt As String) As Statement
        Dim t = Tokenize(ls_Stmt)
        Dim lo_S As New Statement()
        Dim sig = Enumerable.Range(0, t.Count).Where(Function(i) t(i).K <> TK.Ws).ToList()
        Dim w = Function(n As Integer) If(n < sig.Count, t(sig(n)).Up(), "")
        Select Case w(0)
            ' PRINT is dropped, so no message reaches the client, unlike SQL Server, which sends
            ' it as an informational message.
            Case "", "GO", "PRINT"
                lo_S.Kind = Kind.Ignore
            Case "SET"
                ' Every SET that does not assign a variable (SET NOCOUNT ON, SET DATEFIRST 1) is
                ' ignored, so such options have no effect here, unlike in SQL Server.
                If w(1) <> "@" AndAlso Not w(1).StartsWith("@") Then lo_S.Kind = Kind.Ignore
            Case "BEGIN"
                If w(1).StartsWith("TRAN") Then lo_S.Kind = Kind.Begin Else lo_S.Kind = Kind.Ignore
            Case "COMMIT" : lo_S.Kind = Kind.Commit
            Case "ROLLBACK" : lo_S.Kind = Kind.Rollback
            Case "USE"
                lo_S.Kind = Kind.Use
                lo_S.Text = If(t(sig(1)).K = TK.Ident, t(sig(1)).N, t(sig(1)).S)
            Case "BACKUP"
                lo_S.Kind = Kind.Backup
                lo_S.Text = If(t(sig(2)).K = TK.Ident, t(sig(2)).N, t(sig(2)).S)
                Dim ll_Str = sig.First(Function(i) t(i).K = TK.Str)
                lo_S.Arg = Unquote(t(ll_Str).S)
            Case "IF"
                Dim n = 1
                If w(1) = "NOT" Then lo_S.Negate = True : n = 2
                ' Only IF [NOT] EXISTS (...) is taken; any other IF condition, valid in T-SQL,
                ' throws here.
                If w(n) <> "EXISTS" Then Throw New NotSupportedException("Only IF [NOT] EXISTS (...) is supported.")
                Dim ll_Close = Match(t, sig(n + 1), t.Count)
                lo_S.Kind = Kind.IfExists
                lo_S.Text = "SELECT EXISTS " & Render(Items(t, sig(n + 1), ll_Close + 1, False))
                lo_S.Arg = Raw(t, ll_Close + 1, t.Count)
            Case Else
                Dim lb_Ddl = (w(0) = "CREATE" OrElse w(0) = "ALTER") AndAlso w(1) = "TABLE"
                Dim lo_Items = Items(t, 0, t.Count, lb_Ddl)
                SelectInto(lo_Items)
                lo_S.Text = Render(lo_Items)
                ' After a UNION, ORDER BY names the result's columns: MariaDB refuses a table name there.
                Dim ll_Order = lo_S.Text.LastIndexOf("ORDER BY", StringComparison.OrdinalIgnoreCase)
                If ll_Order > 0 AndAlso Regex.IsMatch(lo_S.Text.Substring(0, ll_Order), "\bUNION\b", RegexOptions.IgnoreCase) AndAlso lo_S.Text.IndexOf(")", ll_Order) < 0 Then
                    lo_S.Text = lo_S.Text.Substring(0, ll_Order) & Regex.Replace(lo_S.Text.Substring(ll_Order), "[\w\[\]`""]+\.([\w\[\]`""]+)", "$1")
                End If
                ' SQL Server gives a UNION column the type of higher precedence, so '0' beside an int ID is the number 0;
                ' MariaDB would make the whole column text.
                If Regex.IsMatch(lo_S.Text, "\bUNION\b", RegexOptions.IgnoreCase) Then
                    lo_S.Text = Regex.Replace(lo_S.Text, "(\bSELECT\s+)'(-?\d+)'", "$1$2", RegexOptions.IgnoreCase)
                End If
                If lb_Ddl AndAlso lo_S.Text.IndexOf("PRIMARY KEY", StringComparison.OrdinalIgnoreCase) < 0 Then
                    ' An IDENTITY column in a table with no declared key becomes its PRIMARY KEY,
                    ' which SQL Server does not do for IDENTITY alone.
                    lo_S.Text = lo_S.Text.Replace(" AUTO_INCREMENT", " AUTO_INCREMENT PRIMARY KEY")
                End If
        End Select
        Return lo_S
    End Function

    Private Shared Function Unquote(s As String) As String
        Return s.Substring(1, s.Length - 2).Replace("''", "'")
    End Function

    ' SELECT cols INTO t FROM ... -> CREATE TABLE t AS SELECT cols FROM ...
    Private Shared Sub SelectInto(lo_Items As List(Of Item))
        Dim lo_Sig = lo_Items.Where(Function(x) x.K <> TK.Ws).ToList()
        If lo_Sig.Count = 0 OrElse lo_Sig(0).Up <> "SELECT" Then Return
        Dim ll_Into = lo_Sig.FindIndex(Function(x) x.Up = "INTO")
        If ll_Into < 0 OrElse ll_Into + 1 >= lo_Sig.Count Then Return
        Dim lo_Name = lo_Sig(ll_Into + 1)
        lo_Sig(0).Text = "CREATE TABLE " & lo_Name.Text & " AS SELECT"
        lo_Sig(ll_Into).Text = "" : lo_Name.Text = ""
    End Sub
#End Region

#Region "Expressions"
    Private Shared Function Render(lo_Items As List(Of Item)) As String
        Return String.Concat(lo_Items.Select(Function(x) x.Text))
    End Function

    Private Shared Function RenderRange(t As List(Of Tok), a As Integer, b As Integer, Optional lb_Ddl As Boolean = False) As String
        Return Render(Items(t, a, b, lb_Ddl)).Trim()
    End Function

    ''' <summary>Rewrites tokens a..b-1 (one parenthesis level) into items.</summary>
    Private Shared Function Items(t As List(Of Tok), a As Integer, b As Integer, lb_Ddl As Boolean) As List(Of Item)
        Dim lo_Items As New List(Of Item)
        Dim i = a
        While i < b
            Dim lo_T = t(i)
            Dim ls_Up = lo_T.Up()
            Dim ll_Next = NextSig(t, i + 1, b)
            ' Only the dbo schema prefix is dropped; any other schema name stays, and MariaDB
            ' reads it as a database name.
            If (lo_T.K = TK.Word OrElse lo_T.K = TK.Ident) AndAlso ls_Up = "DBO" AndAlso ll_Next < b AndAlso t(ll_Next).K = TK.Dot Then
                i = ll_Next + 1 : Continue While
            End If
            ' LEFT/RIGHT before '(' are the text functions, never a join.
            If (lo_T.K = TK.Word OrElse lo_T.K = TK.Ident) AndAlso ll_Next < b AndAlso t(ll_Next).K = TK.LP AndAlso (Not KEYWORDS.Contains(ls_Up) OrElse ls_Up = "LEFT" OrElse ls_Up = "RIGHT") Then
                Dim ll_Close = Match(t, ll_Next, b)
                Dim lo_Args As New List(Of (Integer, Integer))
                Dim ll_From = ll_Next + 1, d = 0
                For j = ll_Next + 1 To ll_Close - 1
                    If t(j).K = TK.LP Then d += 1
                    If t(j).K = TK.RP Then d -= 1
                    If d = 0 AndAlso t(j).K = TK.Comma Then lo_Args.Add((ll_From, j)) : ll_From = j + 1
                Next
                If ll_Close > ll_Next + 1 Then lo_Args.Add((ll_From, ll_Close))
                lo_Items.Add(CallItem(t, lo_T, ls_Up, lo_Args, lb_Ddl))
                i = ll_Close + 1 : Continue While
            End If
            Dim lo_It As New Item With {.K = lo_T.K, .Text = lo_T.S, .Orig = lo_T.S, .Up = ls_Up}
            Select Case lo_T.K
                Case TK.LP
                    Dim ll_Close = Match(t, i, b)
                    lo_It.Text = "(" & Render(Items(t, i + 1, ll_Close, lb_Ddl)) & ")"
                    lo_It.K = TK.Num
                    lo_Items.Add(lo_It)
                    i = ll_Close + 1 : Continue While
                Case TK.Ident
                    lo_It.Text = "`" & lo_T.N.Replace("`", "``") & "`"
                Case TK.Str
                    ' Compared with text (CONVERT(varchar(8), x, 108) <= '19:10:13') it stays text: SQL Server compares strings.
                    Dim lo_Prev = lo_Items.Where(Function(x) x.K <> TK.Ws).Reverse().Take(2).ToList()
                    ' Unlike SQL Server, which keeps a literal as written, a time-like literal not
                    ' compared with text is rewritten: '2:30 PM' becomes '1900-01-01 14:30:00',
                    ' even where it is stored into a text column.
                    lo_It.Text = If(lo_Prev.Count = 2 AndAlso lo_Prev(0).K = TK.Op AndAlso lo_Prev(1).IsText, lo_T.S, TimeLiteral(lo_T.S))
                Case TK.Word
                    If ls_Up = "@@IDENTITY" Then lo_It.Text = "LAST_INSERT_ID()"
                    If lb_Ddl Then lo_It.Text = DdlType(ls_Up, Nothing, lo_It.Text)
                    ' WITH (NOLOCK) is dropped, so reads follow MariaDB's isolation level instead
                    ' of the dirty reads NOLOCK allows in SQL Server.
                    If ls_Up = "WITH" AndAlso ll_Next < b AndAlso t(ll_Next).K = TK.LP AndAlso Raw(t, ll_Next, Match(t, ll_Next, b)).ToUpperInvariant().Contains("NOLOCK") Then
                        i = Match(t, ll_Next, b) + 1 : Continue While
                    End If
            End Select
            lo_Items.Add(lo_It)
            i += 1
        End While
        TopToLimit(lo_Items, a > 0)
        PlusToConcat(lo_Items)
        Return lo_Items
    End Function

    ' SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n; a subquery is wrapped once more,
    ' since MariaDB refuses LIMIT directly inside IN (...).
    Private Shared Sub TopToLimit(lo_Items As List(Of Item), lb_Nested As Boolean)
        Dim lo_Sig = lo_Items.Where(Function(x) x.K <> TK.Ws).ToList()
        For p = 0 To lo_Sig.Count - 3
            If lo_Sig(p).Up <> "SELECT" Then Continue For
            Dim q = p + 1
            If lo_Sig(q).Up = "DISTINCT" Then q += 1
            If q + 1 >= lo_Sig.Count OrElse lo_Sig(q).Up <> "TOP" Then Continue For
            Dim ls_N = lo_Sig(q + 1).Text.Trim("("c, ")"c, " "c)
            lo_Sig(q).Text = "" : lo_Sig(q + 1).Text = ""
            ' Only the count after TOP moves to LIMIT; PERCENT or WITH TIES after it stay in
            ' place, which SQL Server understands and MariaDB does not.
            lo_Items.Add(New Item With {.K = TK.Ws, .Text = " LIMIT " & ls_N})
            If lb_Nested Then
                lo_Items.Insert(0, New Item With {.K = TK.Ws, .Text = "SELECT * FROM ("})
                lo_Items.Add(New Item With {.K = TK.Ws, .Text = ") AS qt_top"})
            End If
            Exit For
        Next
    End Sub

    ' a + 'x' + b -> CONCAT(a, 'x', b) when an operand is a string literal or a text function.
    Private Shared Sub PlusToConcat(lo_Items As List(Of Item))
        Dim lo_Sig = lo_Items.Where(Function(x) x.K <> TK.Ws).ToList()
        Dim IsOperand = Function(x As Item) x.K = TK.Str OrElse x.K = TK.Num OrElse x.K = TK.Dot OrElse x.K = TK.Ident OrElse
                                            (x.K = TK.Word AndAlso (x.IsCall OrElse Not KEYWORDS.Contains(x.Up)))
        Dim p = 0
        While p < lo_Sig.Count
            If Not IsOperand(lo_Sig(p)) Then p += 1 : Continue While
            ' A chain of terms joined by '+', starting at p.
            Dim ll_First = p, lb_Text = False, lo_Plus As New List(Of Item), lo_Terms As New List(Of Integer) From {p}
            Dim q = p
            Do
                ' One term: an operand or a dotted name (t.col); a name after it is an alias.
                Do
                    If lo_Sig(q).K = TK.Str OrElse lo_Sig(q).IsText Then lb_Text = True
                    q += 1
                Loop While q < lo_Sig.Count AndAlso IsOperand(lo_Sig(q)) AndAlso (lo_Sig(q).K = TK.Dot OrElse lo_Sig(q - 1).K = TK.Dot)
                If q + 1 < lo_Sig.Count AndAlso lo_Sig(q).Text = "+" AndAlso IsOperand(lo_Sig(q + 1)) Then
                    lo_Plus.Add(lo_Sig(q)) : q += 1 : lo_Terms.Add(q)
                Else
                    Exit Do
                End If
            Loop
            If lb_Text AndAlso lo_Plus.Count > 0 AndAlso q - ll_First = lo_Terms.Count * 2 - 1 AndAlso lo_Terms.All(Function(x) lo_Sig(x).K = TK.Str) Then
                ' Only literals ('2024-01-15' + ' ' + '10:30 AM'): one literal.
                lo_Sig(ll_First).Text = TimeLiteral("'" & String.Concat(lo_Terms.Select(Function(x) Unquote(lo_Sig(x).Orig))) .Replace("'", "''") & "'")
                For x = ll_First + 1 To q - 1 : lo_Sig(x).Text = "" : Next
            ElseIf lb_Text AndAlso lo_Plus.Count > 0 Then
                lo_Sig(ll_First).Text = "CONCAT(" & lo_Sig(ll_First).Text
                lo_Sig(q - 1).Text &= ")"
                For Each lo_P In lo_Plus : lo_P.Text = "," : Next
            End If
            p = q
        End While
    End Sub

    ' Times as the program writes them ('yyyy-MM-dd hh:mm AM', 'hh:mm PM', 'HH:mm'): MariaDB reads no
    ' AM/PM and no time without a date, so they become 24-hour times (on 1900-01-01 when no date).
    Private Shared Function TimeLiteral(ls_Lit As String) As String
        Dim lo_M = Regex.Match(ls_Lit, "^'(\d{4}[-/]\d{1,2}[-/]\d{1,2} )?(\d{1,2}):(\d{2})(?::(\d{2}))? ?([AaPp][Mm])?'$")
        If Not lo_M.Success OrElse (lo_M.Groups(1).Success AndAlso Not lo_M.Groups(5).Success) Then Return ls_Lit
        Dim ll_H = CInt(lo_M.Groups(2).Value)
        If lo_M.Groups(5).Success Then
            If ll_H = 12 Then ll_H = 0
            If Char.ToUpperInvariant(lo_M.Groups(5).Value(0)) = "P"c Then ll_H += 12
        End If
        Dim ls_Date = If(lo_M.Groups(1).Success, lo_M.Groups(1).Value, "1900-01-01 ")
        Return "'" & ls_Date & ll_H.ToString("00") & ":" & lo_M.Groups(3).Value & ":" & If(lo_M.Groups(4).Success, lo_M.Groups(4).Value, "00") & "'"
    End Function

    Private Shared Function DdlType(ls_Up As String, ls_Arg As String, ls_Default As String) As String
        Dim lb_Max = ls_Arg IsNot Nothing AndAlso ls_Arg.Trim().ToUpperInvariant() = "MAX"
        Dim ll_N As Integer = 0
        If ls_Arg IsNot Nothing Then Integer.TryParse(ls_Arg.Trim(), ll_N)
        Select Case ls_Up
            Case "NVARCHAR", "VARCHAR"
                If ls_Arg Is Nothing Then Return If(ls_Up = "NVARCHAR", "VARCHAR", ls_Default)
                Return If(lb_Max, "LONGTEXT", If(ll_N > 1000, "TEXT", "VARCHAR(" & ls_Arg & ")"))
            Case "NCHAR" : Return If(ls_Arg Is Nothing, "CHAR", "CHAR(" & ls_Arg & ")")
            Case "NTEXT", "TEXT" : Return "LONGTEXT"
            Case "IMAGE" : Return "LONGBLOB"
            Case "VARBINARY" : Return If(lb_Max OrElse ll_N > 1000, "LONGBLOB", "VARBINARY(" & ls_Arg & ")")
            Case "MONEY" : Return "DECIMAL(19,4)"
            Case "SMALLMONEY" : Return "DECIMAL(10,4)"
            ' TINYINT(1) keeps any value from -128 to 127, while a SQL Server bit column stores
            ' every nonzero value as 1.
            Case "BIT" : Return "TINYINT(1)"
            Case "UNIQUEIDENTIFIER" : Return "CHAR(36)"
            Case "DATETIME2", "SMALLDATETIME" : Return "DATETIME"
            Case "FLOAT" : Return "DOUBLE"
            Case "CLUSTERED", "NONCLUSTERED" : Return ""
        End Select
        Return ls_Default
    End Function

    ' Target type of CAST/CONVERT in MariaDB terms.
    Private Shared Function CastType(ls_Type As String) As String
        Dim ll_Paren = ls_Type.IndexOf("("c)
        Dim ls_Base = If(ll_Paren < 0, ls_Type, ls_Type.Substring(0, ll_Paren)).Trim().Trim("["c, "]"c, "`"c).ToUpperInvariant()
        Dim ls_Arg = If(ll_Paren < 0, "", ls_Type.Substring(ll_Paren).Trim())
        Select Case ls_Base
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME"
                ' A text type with no length casts to CHAR without limit, whereas SQL Server's
                ' CAST to varchar without a length cuts the result to 30 characters.
                Return If(ls_Arg = "" OrElse ls_Arg.ToUpperInvariant().Contains("MAX"), "CHAR", "CHAR" & ls_Arg)
            ' BIT casts to SIGNED as well, so CAST(5 AS bit) gives 5 here and 1 in SQL Server.
            Case "INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT", "BIT" : Return "SIGNED"
            Case "DATETIME", "SMALLDATETIME", "DATETIME2" : Return "DATETIME"
            Case "DATE", "TIME" : Return ls_Base
            Case "DECIMAL", "NUMERIC" : Return "DECIMAL" & If(ls_Arg = "", "(18,0)", ls_Arg)
            Case "MONEY", "SMALLMONEY" : Return "DECIMAL(19,4)"
            Case "FLOAT", "REAL" : Return "DOUBLE"
        End Select
        Return ls_Type
    End Function

    Private Shared Function StyleFormat(ll_Style As Integer) As String
        Select Case ll_Style
            Case 1 : Return "%m/%d/%y"
            Case 101 : Return "%m/%d/%Y"
            Case 3 : Return "%d/%m/%y"
            Case 103 : Return "%d/%m/%Y"
            Case 4 : Return "%d.%m.%y"
            Case 104 : Return "%d.%m.%Y"
            Case 5 : Return "%d-%m-%y"
            Case 105 : Return "%d-%m-%Y"
            Case 6 : Return "%d %b %y"
            Case 106 : Return "%d %b %Y"
            Case 7 : Return "%b %d, %y"
            Case 107 : Return "%b %d, %Y"
            Case 8, 24, 108 : Return "%H:%i:%s"
            Case 10 : Return "%m-%d-%y"
            Case 110 : Return "%m-%d-%Y"
            Case 11 : Return "%y/%m/%d"
            Case 111 : Return "%Y/%m/%d"
            Case 12 : Return "%y%m%d"
            Case 112 : Return "%Y%m%d"
            Case 20, 120 : Return "%Y-%m-%d %H:%i:%s"
            ' %f gives six digits of microseconds, while SQL Server's styles 21, 121 and 114 show
            ' three digits of milliseconds.
            Case 21, 121 : Return "%Y-%m-%d %H:%i:%s.%f"
            Case 23 : Return "%Y-%m-%d"
            Case 126 : Return "%Y-%m-%dT%H:%i:%s"
            Case 114 : Return "%H:%i:%s:%f"
        End Select
        ' Unlike SQL Server's default style, which pads a one-digit day with a space ('Jan  5
        ' 2024'), %e gives 'Jan 5 2024'.
        Return "%b %e %Y %l:%i%p"
    End Function

    Private Shared Function DatePartUnit(ls_Part As String) As String
        Select Case ls_Part.Trim().Trim("'"c, "["c, "]"c).ToUpperInvariant()
            Case "YEAR", "YY", "YYYY" : Return "YEAR"
            Case "QUARTER", "QQ", "Q" : Return "QUARTER"
            Case "MONTH", "MM", "M" : Return "MONTH"
            Case "DAYOFYEAR", "DY", "Y" : Return "DAYOFYEAR"
            Case "DAY", "DD", "D" : Return "DAY"
            Case "WEEK", "WK", "WW" : Return "WEEK"
            Case "WEEKDAY", "DW", "W" : Return "WEEKDAY"
            Case "HOUR", "HH" : Return "HOUR"
            Case "MINUTE", "MI", "N" : Return "MINUTE"
            Case "SECOND", "SS", "S" : Return "SECOND"
            Case "MILLISECOND", "MS" : Return "MILLISECOND"
        End Select
        Throw New NotSupportedException("Unknown date part " & ls_Part & ".")
    End Function

    Private Shared Function CallItem(t As List(Of Tok), lo_Name As Tok, ls_Up As String, lo_Args As List(Of (Integer, Integer)), lb_Ddl As Boolean) As Item
        Dim R = Function(n As Integer) RenderRange(t, lo_Args(n).Item1, lo_Args(n).Item2, lb_Ddl)
        Dim P = Function(n As Integer) Raw(t, lo_Args(n).Item1, lo_Args(n).Item2).Trim()
        Dim lo_It As New Item With {.K = TK.Word, .Up = ls_Up, .IsCall = True, .IsText = TEXTFUNCS.Contains(ls_Up)}
        Dim ll_Count = lo_Args.Count
        Dim ls_Text As String = Nothing
        Select Case ls_Up
            ' IFNULL types its result from both arguments, whereas SQL Server's ISNULL takes the
            ' type of the first and cuts the fallback to it: ISNULL of a NULL varchar(2) column
            ' and 'abcdef' gives 'ab' there, 'abcdef' here.
            Case "ISNULL" : If ll_Count = 2 Then ls_Text = "IFNULL(" & R(0) & ", " & R(1) & ")"
            ' NOW() has whole-second precision by default, while GETDATE and SYSDATETIME carry
            ' fractions of a second.
            Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP" : ls_Text = "NOW()"
            Case "GETUTCDATE" : ls_Text = "UTC_TIMESTAMP()"
            Case "LEN" : ls_Text = "CHAR_LENGTH(RTRIM(" & R(0) & "))"
            ' LAST_INSERT_ID() is the connection's last generated ID, the first one of a multi-row
            ' INSERT; IDENT_CURRENT's table argument is ignored, where SQL Server gives that
            ' table's last identity from any session.
            Case "SCOPE_IDENTITY", "IDENT_CURRENT" : ls_Text = "LAST_INSERT_ID()"
            Case "IIF" : If ll_Count = 3 Then ls_Text = "IF(" & R(0) & ", " & R(1) & ", " & R(2) & ")"
            Case "CHARINDEX" : If ll_Count = 2 Then ls_Text = "LOCATE(" & R(0) & ", " & R(1) & ")"
            Case "REPLICATE" : ls_Text = "REPEAT(" & R(0) & ", " & R(1) & ")"
            Case "IDENTITY" : If lb_Ddl Then ls_Text = " AUTO_INCREMENT"
            Case "NVARCHAR", "VARCHAR", "NCHAR", "VARBINARY"
                If lb_Ddl Then ls_Text = DdlType(ls_Up, P(0), Nothing)
            Case "DATENAME", "DATEPART"
                Dim ls_D = R(1)
                Dim ls_F As String
                Select Case DatePartUnit(P(0))
                    Case "MONTH" : ls_F = If(ls_Up = "DATENAME", "MONTHNAME(", "MONTH(") & ls_D & ")"
                    ' DAYOFWEEK counts from Sunday = 1, and WEEK(d, 0) starts weeks on Sunday,
                    ' which matches SQL Server only under its default DATEFIRST of 7; SET
                    ' DATEFIRST is ignored here.
                    Case "WEEKDAY" : ls_F = If(ls_Up = "DATENAME", "DAYNAME(", "DAYOFWEEK(") & ls_D & ")"
                    Case "DAY" : ls_F = "DAYOFMONTH(" & ls_D & ")"
                    Case "WEEK" : ls_F = "(WEEK(" & ls_D & ", 0) + 1)"
                    Case "MILLISECOND" : ls_F = "(MICROSECOND(" & ls_D & ") DIV 1000)"
                    Case Else : ls_F = DatePartUnit(P(0)) & "(" & ls_D & ")"
                End Select
                If ls_Up = "DATENAME" AndAlso Not ls_F.StartsWith("MONTHNAME") AndAlso Not ls_F.StartsWith("DAYNAME") Then ls_F = "CAST(" & ls_F & " AS CHAR)"
                ls_Text = ls_F
            Case "DATEDIFF"
                If ll_Count = 3 Then
                    Dim a = R(1), b = R(2)
                    Select Case DatePartUnit(P(0))
                        Case "YEAR" : ls_Text = "(YEAR(" & b & ") - YEAR(" & a & "))"
                        Case "QUARTER" : ls_Text = "((YEAR(" & b & ")*4 + QUARTER(" & b & ")) - (YEAR(" & a & ")*4 + QUARTER(" & a & ")))"
                        Case "MONTH" : ls_Text = "((YEAR(" & b & ")*12 + MONTH(" & b & ")) - (YEAR(" & a & ")*12 + MONTH(" & a & ")))"
                        Case "DAY", "DAYOFYEAR", "WEEKDAY" : ls_Text = "DATEDIFF(" & b & ", " & a & ")"
                        Case "MILLISECOND" : ls_Text = "(TIMESTAMPDIFF(MICROSECOND, " & a & ", " & b & ") DIV 1000)"
                        ' TIMESTAMPDIFF counts complete units, while SQL Server's DATEDIFF counts
                        ' boundaries crossed: from 10:59 to 11:01, DATEDIFF(hour, ...) is 1 there
                        ' and 0 here, and the same holds for week, minute and second.
                        Case Else : ls_Text = "TIMESTAMPDIFF(" & DatePartUnit(P(0)) & ", " & a & ", " & b & ")"
                    End Select
                End If
            Case "DATEADD"
                Dim ls_Unit = DatePartUnit(P(0))
                Dim ls_N = R(1)
                If ls_Unit = "DAYOFYEAR" OrElse ls_Unit = "WEEKDAY" Then ls_Unit = "DAY"
                If ls_Unit = "MILLISECOND" Then ls_Unit = "MICROSECOND" : ls_N = "(" & ls_N & ") * 1000"
                ls_Text = "DATE_ADD(" & R(2) & ", INTERVAL (" & ls_N & ") " & ls_Unit & ")"
            Case "CAST"
                Dim ll_As = -1
                Dim d = 0
                For j = lo_Args(0).Item1 To lo_Args(0).Item2 - 1
                    If t(j).K = TK.LP Then d += 1
                    If t(j).K = TK.RP Then d -= 1
                    If d = 0 AndAlso t(j).Up() = "AS" Then ll_As = j
                Next
                If ll_As > 0 Then
                    Dim ls_Type = CastType(Raw(t, ll_As + 1, lo_Args(0).Item2).Trim())
                    ls_Text = "CAST(" & RenderRange(t, lo_Args(0).Item1, ll_As) & " AS " & ls_Type & ")"
                    lo_It.IsText = ls_Type.StartsWith("CHAR")
                End If
            Case "CONVERT"
                If ll_Count >= 2 AndAlso Not P(1).ToUpperInvariant().StartsWith("USING") Then
                    Dim ls_Type = CastType(P(0))
                    Dim ll_Style As Integer = -1
                    If ll_Count = 3 Then Integer.TryParse(P(2), ll_Style)
                    If ls_Type.StartsWith("CHAR") Then
                        lo_It.IsText = True
                        If ll_Style >= 0 Then
                            ' A string that is no date ('10:30 AM', '') is kept as it is, as SQL Server keeps a string operand.
                            ls_Text = "IFNULL(DATE_FORMAT(" & R(1) & ", '" & StyleFormat(ll_Style) & "'), " & R(1) & ")"
                            If ls_Type.Length > 4 Then ls_Text = "LEFT(" & ls_Text & ", " & ls_Type.Substring(5).TrimEnd(")"c) & ")"
                        Else
                            ls_Text = "CAST(" & R(1) & " AS " & ls_Type & ")"
                        End If
                    ElseIf (ls_Type = "DATETIME" OrElse ls_Type = "DATE") AndAlso ll_Style >= 0 Then
                        ls_Text = "CAST(STR_TO_DATE(" & R(1) & ", '" & StyleFormat(ll_Style) & "') AS " & ls_Type & ")"
                    Else
                        ls_Text = "CAST(" & R(1) & " AS " & ls_Type & ")"
                    End If
                End If
        End Select
        If ls_Text Is Nothing Then
            Dim ls_Name = If(lo_Name.K = TK.Ident, "`" & lo_Name.N & "`", lo_Name.S)
            ls_Text = ls_Name & "(" & String.Join(", ", Enumerable.Range(0, ll_Count).Select(Function(n) R(n))) & ")"
        End If
        lo_It.Text = ls_Text
        Return lo_It
    End Function
#End Region

End Class
