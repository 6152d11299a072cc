' The zip helper handed on through the job that uses it, the attachment backup of the main menu.
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Runs the real menu command against temporary folders and inspects the zip it reports.
''' </summary>
Public Class ZipBackupTests

    <Fact>
    Public Sub AttachmentBackup_WritesAZipOfTheAttachmentFolder()
        Session.Login()
        ' A fresh temp root per run keeps the attachment and backup folders apart from other runs.
        Dim ls_Root = Path.Combine(Path.GetTempPath(), "qt_zip_" & Guid.NewGuid().ToString("N"))
        Dim ls_Attach = Path.Combine(ls_Root, "attach"), ls_Backup = Path.Combine(ls_Root, "backup")
        ' QT_DMS holds readme.txt at its top and offer.txt two folders down.
        Directory.CreateDirectory(Path.Combine(ls_Attach, "QT_DMS", "Enquiry", "7"))
        Directory.CreateDirectory(ls_Backup)
        File.WriteAllText(Path.Combine(ls_Attach, "QT_DMS", "Enquiry", "7", "offer.txt"), "offer")
        File.WriteAllText(Path.Combine(ls_Attach, "QT_DMS", "readme.txt"), "dms")
        ' Rows 2 and 5 are read first so the Finally block can put them back.
        Dim lo_Saved = clsDataStore.Access.FillStatement("SELECT sscID, sscText1, sscYesNo1 FROM SystemSettingsChild WHERE sscID IN (2, 5)")
        Try
            ' The attachment folder (row 2) and the backup folder (row 5), as the Control Panel saves them; the main
            ' window reads the attachment folder as its Load does in the PRO edition.
            clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @dir, sscYesNo1 = 1 WHERE sscID = 2", {New SqlParameter("@dir", ls_Attach)})
            clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @dir WHERE sscID = 5", {New SqlParameter("@dir", ls_Backup)})
            modLogin.lg_Edition = eQTEdition.PRO
            ' The main window reads the attachment folder only in this method, so it is called
            ' again after the settings change.
            Invoke(BasCommon.ow_Main, "wp_Retrieve_Attachment")
            Dim lo_Msgs = Ui.Run(Sub() ClickMenu("mnuAttachBackup"), DialogResult.OK)
            Dim ls_Done = lo_Msgs.FirstOrDefault(Function(m) m.StartsWith("QuotationTracker|Backup completed"))
            ' On failure, the assertion lists every message shown.
            Assert.True(ls_Done IsNot Nothing, String.Join("; ", lo_Msgs))
            ' The zip path is the text after "File Name: " to the end of the message.
            Dim ls_Zip = ls_Done.Substring(ls_Done.IndexOf("File Name: ") + "File Name: ".Length)
            Using lo_Zip = ZipFile.OpenRead(ls_Zip)
                ' Entry names are relative to QT_DMS, with forward slashes, and there must be
                ' exactly these two.
                Assert.Equal({"Enquiry/7/offer.txt", "readme.txt"}, lo_Zip.Entries.Select(Function(en) en.FullName).OrderBy(Function(n) n).ToArray())
            End Using
        Finally
            ' Restores the saved rows even when an assertion above failed.
            For Each lo_Row As DataRow In lo_Saved.Rows
                clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @t, sscYesNo1 = @y WHERE sscID = @id",
                    {New SqlParameter("@t", lo_Row("sscText1")), New SqlParameter("@y", lo_Row("sscYesNo1")), New SqlParameter("@id", lo_Row("sscID"))})
            Next
            modLogin.lg_Edition = 3
            ' Re-reads the attachment folder so the main window drops the temporary one.
            Invoke(BasCommon.ow_Main, "wp_Retrieve_Attachment")
        End Try
    End Sub

End Class
