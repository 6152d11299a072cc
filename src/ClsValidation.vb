' E-mail checks for the text boxes that take one address or a list of addresses separated by "," or ";".
Imports System.Text.RegularExpressions

Public Class ClsValidation

    Private Shared ReadOnly wo_Email As New Regex("^[^@\s,;]+@[^@\s,;]+\.[^@\s,;.]+$")

    ''' <summary>True when every address in the list (split at "," and ";") is a well-formed e-mail address.</summary>
    Public Shared Function IsValidEmail(ByVal ps_Text As String) As Boolean
        Dim lb_Any As Boolean = False
        For Each ls_Part As String In wf_Parts(ps_Text)
            If Not wo_Email.IsMatch(ls_Part) Then Return False
            lb_Any = True
        Next
        Return lb_Any
    End Function

    ''' <summary>True when the addresses are separated only by "," or ";" (no spaces or other separators between them).</summary>
    Public Shared Function IsVaildEmailSeperator(ByVal ps_Text As String) As Boolean
        For Each ls_Part As String In wf_Parts(ps_Text)
            If ls_Part.IndexOf("@"c) <> ls_Part.LastIndexOf("@"c) Then Return False
            If Regex.IsMatch(ls_Part, "\s") Then Return False
        Next
        Return True
    End Function

    Private Shared Function wf_Parts(ByVal ps_Text As String) As List(Of String)
        Dim lo_Parts As New List(Of String)
        For Each ls_Part As String In If(ps_Text, "").Split(","c, ";"c)
            If ls_Part.Trim() <> "" Then lo_Parts.Add(ls_Part.Trim())
        Next
        Return lo_Parts
    End Function

End Class
