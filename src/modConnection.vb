' Settings file access: the program's INI file (QuotationTracker.ini beside the program) and its [SqlServer] values.
Imports System.IO

Public Module modConnection

    ''' <summary>Folder the program runs from (no trailing separator).</summary>
    Public sl_ApplicationPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
    ''' <summary>Full path of the settings file.</summary>
    Public sl_INIPath As String = Path.Combine(sl_ApplicationPath, "QuotationTracker.ini")

    Private Const wc_NotDefined As String = "<<Not Defined>>"

    ''' <summary>Values are read from the file at each call; this returns the folder that holds the settings file and Uploads\.</summary>
    Public Function wf_ReadINI() As String
        Return Path.GetDirectoryName(sl_INIPath)
    End Function

    Public Function wf_ReadINI_SQLServer() As String
        Return INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Server", "")
    End Function

    Public Function wf_ReadINI_SQLDBName() As String
        Dim ls_Value As String = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "DatabaseName", "")
        If ls_Value.Trim() = "" Then Return wc_NotDefined
        Return ls_Value
    End Function

    Public Function wf_ReadINI_SQLUserID() As String
        Return INIReadWrite.INIRead(sl_INIPath, "SqlServer", "UserID", "")
    End Function

    ''' <summary>The INI keeps the password encrypted (ClsEncryptDecrypt); this returns it decrypted.</summary>
    Public Function wf_ReadINI_SQLPassword() As String
        Return ClsEncryptDecrypt.Decrypt(INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Password", ""))
    End Function

    ''' <summary>Full path of the database file ([Database] DBPath; default DB\QuotationTracker.mdb under the program folder).</summary>
    Public Function wf_ReadINI_DBPath() As String
        Return INIReadWrite.INIRead(sl_INIPath, "Database", "DBPath", sl_ApplicationPath & "\DB\QuotationTracker.mdb")
    End Function

End Module

''' <summary>Reads and writes one value of an INI file (plain text: [Section] and Key=Value lines).</summary>
Public Class INIReadWrite

    Public Shared Function INIRead(ByVal ps_Path As String, ByVal ps_Section As String, ByVal ps_Key As String, Optional ByVal ps_Default As String = "") As String
        If Not File.Exists(ps_Path) Then Return ps_Default
        Dim ls_Section As String = ""
        For Each ls_Line As String In File.ReadAllLines(ps_Path)
            Dim ls_Text As String = ls_Line.Trim()
            If ls_Text = "" OrElse ls_Text.StartsWith(";") Then Continue For
            If ls_Text.StartsWith("[") AndAlso ls_Text.EndsWith("]") Then
                ls_Section = ls_Text.Substring(1, ls_Text.Length - 2).Trim()
            ElseIf String.Equals(ls_Section, ps_Section, StringComparison.OrdinalIgnoreCase) AndAlso ls_Text.Contains("=") Then
                Dim ln_Pos As Integer = ls_Text.IndexOf("="c)
                If String.Equals(ls_Text.Substring(0, ln_Pos).Trim(), ps_Key, StringComparison.OrdinalIgnoreCase) Then
                    Return ls_Text.Substring(ln_Pos + 1).Trim()
                End If
            End If
        Next
        Return ps_Default
    End Function

    Public Shared Sub INIWrite(ByVal ps_Path As String, ByVal ps_Section As String, ByVal ps_Key As String, ByVal ps_Value As String)
        Dim lo_Lines As New List(Of String)
        If File.Exists(ps_Path) Then lo_Lines.AddRange(File.ReadAllLines(ps_Path))
        Dim ls_Section As String = ""
        Dim ln_SectionEnd As Integer = -1
        For ln_Index As Integer = 0 To lo_Lines.Count - 1
            Dim ls_Text As String = lo_Lines(ln_Index).Trim()
            If ls_Text.StartsWith("[") AndAlso ls_Text.EndsWith("]") Then
                ls_Section = ls_Text.Substring(1, ls_Text.Length - 2).Trim()
                If String.Equals(ls_Section, ps_Section, StringComparison.OrdinalIgnoreCase) Then ln_SectionEnd = ln_Index + 1
            ElseIf String.Equals(ls_Section, ps_Section, StringComparison.OrdinalIgnoreCase) Then
                If ls_Text <> "" AndAlso Not ls_Text.StartsWith(";") Then ln_SectionEnd = ln_Index + 1
                Dim ln_Pos As Integer = ls_Text.IndexOf("="c)
                If ln_Pos > 0 AndAlso Not ls_Text.StartsWith(";") AndAlso String.Equals(ls_Text.Substring(0, ln_Pos).Trim(), ps_Key, StringComparison.OrdinalIgnoreCase) Then
                    lo_Lines(ln_Index) = ps_Key & "=" & ps_Value
                    File.WriteAllLines(ps_Path, lo_Lines)
                    Return
                End If
            End If
        Next
        If ln_SectionEnd < 0 Then
            lo_Lines.Add("[" & ps_Section & "]")
            lo_Lines.Add(ps_Key & "=" & ps_Value)
        Else
            lo_Lines.Insert(ln_SectionEnd, ps_Key & "=" & ps_Value)
        End If
        File.WriteAllLines(ps_Path, lo_Lines)
    End Sub

End Class
