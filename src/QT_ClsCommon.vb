' SQL text fragments (T-SQL) that the program's queries splice in: field formatting (ClsFieldParser) and values
' (ClsValueParser). Namespace QT_ClsCommon as the files import it (outside the root namespace).
Imports System.Globalization

Namespace Global.QT_ClsCommon

    Public Class ClsFieldParser

        Public Enum TimeFormat
            hhmmss = 1
            hhmm = 2
        End Enum

        Public Enum dateformat
            MMM = 1
            ddMMyyyy = 2
            yyyyMMdd = 3
        End Enum

        Public Enum ComparisionOperator
            Equals = 1
        End Enum

        Public Enum DateInterval
            day = 1
        End Enum

        ''' <summary>ISNULL(expr, default); a String default becomes a quoted literal.</summary>
        Public Shared Function FieldIsNull(ByVal ps_Field As String, ByVal po_Default As Object) As String
            Return "ISNULL(" & ps_Field & ", " & ClsValueParser.SqlLiteral(po_Default) & ")"
        End Function

        ''' <summary>The date column as text: MMM = 3-letter month name, ddMMyyyy / yyyyMMdd with the separator.</summary>
        Public Shared Function FormatDateField(ByVal ps_Field As String, ByVal pe_Format As dateformat, ByVal ps_Separator As String) As String
            Select Case pe_Format
                Case dateformat.MMM
                    Return "LEFT(DATENAME(month, " & ps_Field & "), 3)"
                Case dateformat.ddMMyyyy
                    Return wf_Separator("CONVERT(varchar(10), " & ps_Field & ", 105)", "-", ps_Separator)
                Case Else
                    Return wf_Separator("CONVERT(varchar(10), " & ps_Field & ", 120)", "-", ps_Separator)
            End Select
        End Function

        ''' <summary>The time column as text: hhmm = HH:mm, hhmmss = HH:mm:ss (24-hour), with the separator.</summary>
        Public Shared Function FormatTimeField(ByVal ps_Field As String, ByVal pe_Format As TimeFormat, ByVal ps_Separator As String) As String
            Dim ls_Result As String
            If pe_Format = TimeFormat.hhmmss Then
                ls_Result = "CONVERT(varchar(8), " & ps_Field & ", 108)"
            Else
                ls_Result = "CONVERT(varchar(5), " & ps_Field & ", 108)"
            End If
            Return wf_Separator(ls_Result, ":", ps_Separator)
        End Function

        Private Shared Function wf_Separator(ByVal ps_Expr As String, ByVal ps_Own As String, ByVal ps_Separator As String) As String
            If ps_Separator = ps_Own Then Return ps_Expr
            Return "REPLACE(" & ps_Expr & ", '" & ps_Own & "', " & ClsValueParser.SqlLiteral(ps_Separator) & ")"
        End Function

        ''' <summary>field = 1 / 0 (the only operator used is Equals, in UPDATE ... SET lists and conditions).</summary>
        Public Shared Function FieldIsBoolean(ByVal ps_Field As String, ByVal po_Value As Object, ByVal pe_Operator As ComparisionOperator) As String
            Return ps_Field & " = " & ClsValueParser.BooleanValue(po_Value)
        End Function

        Public Shared Function ConvertToString(ByVal ps_Field As String) As String
            Return "CONVERT(varchar(30), " & ps_Field & ")"
        End Function

        ''' <summary>Month name of a date expression; abbreviated to three letters when pb_Short is True.</summary>
        Public Shared Function GetMonthname(ByVal ps_DateExpr As String, ByVal pb_Short As Boolean) As String
            If pb_Short Then Return "LEFT(DATENAME(month, " & ps_DateExpr & "), 3)"
            Return "DATENAME(month, " & ps_DateExpr & ")"
        End Function

        ''' <summary>DATEDIFF(day, field, other): whole days from field to the other date.</summary>
        Public Shared Function datediffformat(ByVal pe_Interval As DateInterval, ByVal ps_Field As String, ByVal ps_OtherDate As String) As String
            Return "DATEDIFF(day, " & ps_Field & ", " & ps_OtherDate & ")"
        End Function

    End Class

    Public Class ClsValueParser

        ''' <summary>SQL literal for a Boolean: 1 or 0 (DBNull/Nothing give 0).</summary>
        Public Shared Function BooleanValue(ByVal po_Value As Object) As String
            If po_Value Is Nothing OrElse IsDBNull(po_Value) Then Return "0"
            Return If(CBool(po_Value), "1", "0")
        End Function

        ''' <summary>The database's current date and time.</summary>
        Public Shared Function GetdbDate() As String
            Return "GETDATE()"
        End Function

        ''' <summary>A value as an SQL literal: numbers as they are, text quoted with ' doubled, dates as 'yyyy-MM-dd HH:mm:ss'.</summary>
        Friend Shared Function SqlLiteral(ByVal po_Value As Object) As String
            If po_Value Is Nothing OrElse IsDBNull(po_Value) Then Return "NULL"
            If TypeOf po_Value Is String Then Return "'" & CStr(po_Value).Replace("'", "''") & "'"
            If TypeOf po_Value Is Boolean Then Return BooleanValue(po_Value)
            If TypeOf po_Value Is Date Then Return "'" & CDate(po_Value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
            Return Convert.ToString(po_Value, CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
