' Builds the WHERE part of a query: BaseQuery plus the conditions given to Add, joined with AND (T-SQL text).
Imports System.Globalization

Public Class ClsConditionBuilder

    Public Enum DataType
        StringType = 1
        NumericType = 2
        DateType = 3
        DateTime = 3
        BooleanType = 4
        TimeType = 5
    End Enum

    Public Enum ComparisionOperator
        Equals = 1
        NotEquals = 2
        GreaterThan = 3
        GreaterThanEquals = 4
        LesserThan = 5
        Less = 5
        LesserThanEquals = 6
        LessThanOrEquals = 6
        Between = 7
        InBetween = 7
        Contains = 8
    End Enum

    Private wo_Conditions As New List(Of String)

    ''' <summary>The query the conditions are appended to; may hold its own WHERE, or be empty.</summary>
    Public Property BaseQuery As String = ""

    ''' <summary>
    ''' Adds one condition. Text values come already quote-escaped from the callers and are put in quotes as they
    ''' are. pb_PlainField False means the field is a formatted text expression (FormatDateField/FormatTimeField):
    ''' a date then is written as the same text ('yyyy-MM-dd' for a date without time).
    ''' </summary>
    Public Sub Add(ByVal ps_Field As String, ByVal pe_Operator As ComparisionOperator, ByVal pe_Type As DataType,
                   ByVal po_Value1 As Object, Optional ByVal po_Value2 As Object = Nothing, Optional ByVal pb_PlainField As Boolean = True)
        Dim ls_Field As String = ps_Field.Trim()
        Dim ls_Value1 As String = wf_Value(po_Value1, pe_Type, pb_PlainField)
        Select Case pe_Operator
            Case ComparisionOperator.Equals
                wo_Conditions.Add(ls_Field & If(ls_Value1 = "NULL", " IS NULL", " = " & ls_Value1))
            Case ComparisionOperator.NotEquals
                wo_Conditions.Add(ls_Field & If(ls_Value1 = "NULL", " IS NOT NULL", " <> " & ls_Value1))
            Case ComparisionOperator.GreaterThan
                wo_Conditions.Add(ls_Field & " > " & ls_Value1)
            Case ComparisionOperator.GreaterThanEquals
                wo_Conditions.Add(ls_Field & " >= " & ls_Value1)
            Case ComparisionOperator.LesserThan
                wo_Conditions.Add(ls_Field & " < " & ls_Value1)
            Case ComparisionOperator.LesserThanEquals
                wo_Conditions.Add(ls_Field & " <= " & ls_Value1)
            Case ComparisionOperator.Between
                If po_Value2 Is Nothing OrElse IsDBNull(po_Value2) Then
                    wo_Conditions.Add(ls_Field & " >= " & ls_Value1)
                Else
                    wo_Conditions.Add(ls_Field & " BETWEEN " & ls_Value1 & " AND " & wf_Value(po_Value2, pe_Type, pb_PlainField))
                End If
            Case ComparisionOperator.Contains
                wo_Conditions.Add(ls_Field & " LIKE '%" & wf_Text(po_Value1, pe_Type, pb_PlainField) & "%'")
        End Select
    End Sub

    ''' <summary>
    ''' BaseQuery with the conditions: WHERE before the first unless BaseQuery already has one (then AND); only the
    ''' conditions when BaseQuery is empty. Ends with a space so callers can append GROUP BY / ORDER BY.
    ''' </summary>
    Public Function GetQuery() As String
        Dim ls_Base As String = If(BaseQuery, "")
        If wo_Conditions.Count = 0 Then Return ls_Base
        Dim ls_Conditions As String = String.Join(" AND ", wo_Conditions)
        If ls_Base.Trim() = "" Then Return " " & ls_Conditions & " "
        If System.Text.RegularExpressions.Regex.IsMatch(ls_Base, "(\b(WHERE|AND|OR)|\()\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Return ls_Base & " " & ls_Conditions & " "
        End If
        If wf_HasWhere(ls_Base) Then Return ls_Base & " AND " & ls_Conditions & " "
        Return ls_Base & " WHERE " & ls_Conditions & " "
    End Function

    ''' <summary>True when the outer query (after its last top-level SELECT) has a WHERE outside brackets and quotes.</summary>
    Private Shared Function wf_HasWhere(ByVal ps_SQL As String) As Boolean
        Dim ln_Depth As Integer = 0
        Dim lb_Quote As Boolean = False
        Dim lb_Where As Boolean = False
        Dim ls_Upper As String = ps_SQL.ToUpperInvariant()
        For ln_Pos As Integer = 0 To ls_Upper.Length - 1
            Dim lc_Char As Char = ls_Upper(ln_Pos)
            If lc_Char = "'"c Then
                lb_Quote = Not lb_Quote
            ElseIf Not lb_Quote Then
                If lc_Char = "("c Then
                    ln_Depth += 1
                ElseIf lc_Char = ")"c Then
                    ln_Depth -= 1
                ElseIf ln_Depth = 0 AndAlso wf_WordAt(ls_Upper, ln_Pos, "SELECT") Then
                    lb_Where = False
                ElseIf ln_Depth = 0 AndAlso wf_WordAt(ls_Upper, ln_Pos, "WHERE") Then
                    lb_Where = True
                End If
            End If
        Next
        Return lb_Where
    End Function

    Private Shared Function wf_WordAt(ByVal ps_Text As String, ByVal pn_Pos As Integer, ByVal ps_Word As String) As Boolean
        If String.CompareOrdinal(ps_Text, pn_Pos, ps_Word, 0, ps_Word.Length) <> 0 Then Return False
        If pn_Pos > 0 AndAlso (Char.IsLetterOrDigit(ps_Text(pn_Pos - 1)) OrElse ps_Text(pn_Pos - 1) = "_"c OrElse ps_Text(pn_Pos - 1) = "["c) Then Return False
        Dim ln_End As Integer = pn_Pos + ps_Word.Length
        If ln_End < ps_Text.Length AndAlso (Char.IsLetterOrDigit(ps_Text(ln_End)) OrElse ps_Text(ln_End) = "_"c OrElse ps_Text(ln_End) = "]"c) Then Return False
        Return True
    End Function

    ''' <summary>The value as SQL: text in quotes, numbers bare, dates 'yyyy-MM-dd HH:mm:ss', Booleans 1/0.</summary>
    Private Shared Function wf_Value(ByVal po_Value As Object, ByVal pe_Type As DataType, ByVal pb_PlainField As Boolean) As String
        If po_Value Is Nothing OrElse IsDBNull(po_Value) Then Return "NULL"
        Select Case pe_Type
            Case DataType.NumericType
                If TypeOf po_Value Is Boolean Then Return QT_ClsCommon.ClsValueParser.BooleanValue(po_Value)
                If IsNumeric(po_Value) Then Return Convert.ToDecimal(po_Value, CultureInfo.CurrentCulture).ToString(CultureInfo.InvariantCulture)
                Return "'" & CStr(po_Value) & "'"
            Case DataType.BooleanType
                Return QT_ClsCommon.ClsValueParser.BooleanValue(po_Value)
            Case Else
                Return "'" & wf_Text(po_Value, pe_Type, pb_PlainField) & "'"
        End Select
    End Function

    ''' <summary>The value as text without quotes (callers escape quotes in text themselves).</summary>
    Private Shared Function wf_Text(ByVal po_Value As Object, ByVal pe_Type As DataType, ByVal pb_PlainField As Boolean) As String
        If po_Value Is Nothing OrElse IsDBNull(po_Value) Then Return ""
        Dim ldt_Value As Date
        Select Case pe_Type
            Case DataType.DateType
                If TypeOf po_Value Is Date Then
                    ldt_Value = CDate(po_Value)
                ElseIf pb_PlainField AndAlso IsDate(po_Value) Then
                    ldt_Value = CDate(po_Value)
                Else
                    Return CStr(po_Value)
                End If
                If Not pb_PlainField AndAlso ldt_Value.TimeOfDay = TimeSpan.Zero Then
                    Return ldt_Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                End If
                Return ldt_Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Case DataType.TimeType
                If TypeOf po_Value Is Date Then Return CDate(po_Value).ToString("HH:mm:ss", CultureInfo.InvariantCulture)
                Return CStr(po_Value)
            Case DataType.BooleanType
                Return QT_ClsCommon.ClsValueParser.BooleanValue(po_Value)
            Case Else
                Return Convert.ToString(po_Value, CultureInfo.InvariantCulture)
        End Select
    End Function

End Class
