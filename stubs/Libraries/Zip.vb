' Zip.vb: small working replacement for the outside zip helper (namespace KellermanSoftware.SharpZipWrapper),
' written from the program's backup and restore callers. It hands the work to System.IO.Compression.
' Only the members the program calls.
Imports System.IO
Imports System.IO.Compression

Namespace KellermanSoftware.SharpZipWrapper

    Public Class ZipHelper

        ''' <summary>
        ''' Writes a new zip archive zipFileName holding the files of directoryName that match fileMask,
        ''' those of its subfolders too when recursive is True. Entry names are relative to directoryName.
        ''' </summary>
        Public Sub AddFilesToZip(ByVal zipFileName As String, ByVal directoryName As String, ByVal fileMask As String, ByVal recursive As Boolean, ByVal password As String)
            If password <> "" Then Throw New NotSupportedException("Password-protected archives are not supported.")
            Dim lo_Folder As New DirectoryInfo(directoryName)
            ' A missing folder fails before the archive is made, so no empty archive is left behind.
            If Not lo_Folder.Exists Then Throw New DirectoryNotFoundException("Could not find the folder " & directoryName & ".")
            Dim ls_ZipFull As String = Path.GetFullPath(zipFileName)
            Using lo_Stream As New FileStream(zipFileName, FileMode.Create, FileAccess.ReadWrite)
                Using lo_Archive As New ZipArchive(lo_Stream, ZipArchiveMode.Create)
                    wp_AddFolder(lo_Archive, lo_Folder, "", fileMask, recursive, ls_ZipFull)
                End Using
            End Using
        End Sub

        Private Sub wp_AddFolder(ByVal lo_Archive As ZipArchive, ByVal lo_Folder As DirectoryInfo, ByVal ls_Prefix As String, ByVal ls_Mask As String, ByVal lb_Recursive As Boolean, ByVal ls_ZipFull As String)
            For Each lo_File As FileInfo In lo_Folder.GetFiles(ls_Mask)
                ' The archive itself is skipped when it is written inside the folder being zipped.
                If String.Equals(lo_File.FullName, ls_ZipFull, StringComparison.OrdinalIgnoreCase) Then Continue For
                lo_Archive.CreateEntryFromFile(lo_File.FullName, ls_Prefix & lo_File.Name)
            Next
            If lb_Recursive Then
                For Each lo_Sub As DirectoryInfo In lo_Folder.GetDirectories()
                    wp_AddFolder(lo_Archive, lo_Sub, ls_Prefix & lo_Sub.Name & "/", ls_Mask, lb_Recursive, ls_ZipFull)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Extracts every entry of zipFileName below targetDirectory, keeping the folder structure and
        ''' overwriting files that are already there.
        ''' </summary>
        Public Sub ExtractFilesFromZip(ByVal zipFileName As String, ByVal targetDirectory As String, ByVal password As String)
            If password <> "" Then Throw New NotSupportedException("Password-protected archives are not supported.")
            Using lo_Archive As ZipArchive = ZipFile.OpenRead(zipFileName)
                For Each lo_Entry As ZipArchiveEntry In lo_Archive.Entries
                    Dim ls_Target As String = Path.Combine(targetDirectory, lo_Entry.FullName.Replace("/"c, Path.DirectorySeparatorChar).Replace("\"c, Path.DirectorySeparatorChar))
                    If lo_Entry.Name = "" Then
                        Directory.CreateDirectory(ls_Target)
                    Else
                        Directory.CreateDirectory(Path.GetDirectoryName(ls_Target))
                        lo_Entry.ExtractToFile(ls_Target, True)
                    End If
                Next
            End Using
        End Sub

    End Class

End Namespace
