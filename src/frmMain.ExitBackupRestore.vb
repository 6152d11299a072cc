' Housekeeping routines for the main form: wiping business tables, scheduling follow-up reminders,
' shutting the application down, and backing up or restoring both the database and the attachment
' folder. Database reads and writes go through clsDataStore.Access, and the reminder queries are
' assembled with ClsConditionBuilder. The attachment backup and restore build their QT_DMS folders
' under ws_AttachmentPath, which wp_Retrieve_Attachment loads from settings, so it must run before
' them. The backup folder is kept in sscText1 of the SystemSettingsChild row with sscID 5;
' wf_GetBackupPath reads it and wp_DMS_Backup writes it. Most routines catch their own errors and
' show a message box, so functions can return their default value (False, 0 or Nothing) on
' failure.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports KellermanSoftware.SharpZipWrapper


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Database Operation"


	''' <summary>
	''' Runs the DELETE statements one at a time in array order. The Employee row with empID 1 and
	''' the Profile and ProfileRights rows with ProfID 1 are kept; every other listed table is
	''' emptied. No transaction is used here, so if one statement throws, the loop stops, earlier
	''' deletes stay done, and the error replaces the success box.
	''' </summary>
	Private Sub wp_Zap()
		Try
			' The upper bound 31 gives 32 slots, indices 0 to 31. Adding a table means raising
			' this bound, otherwise the new assignment throws an index error.
			Dim ls_SQL(31) As String
			Dim li As Integer

			'ColdCall & ColdCallFollowup
			ls_SQL(0) = "DELETE FROM ColdCall"
			ls_SQL(1) = "DELETE FROM ColdCallFollowup"

			'Customer & CustomerContacts & CustomerImpDates
			ls_SQL(2) = "DELETE FROM Customer"
			ls_SQL(3) = "DELETE FROM CustomerContacts"
			ls_SQL(4) = "DELETE FROM CustomerImpDates"

			'Employee
			ls_SQL(5) = "DELETE FROM Employee WHERE empID>1"

			'Enquiry
			ls_SQL(6) = "DELETE FROM Enquiry"

			'EnquiryAttachment
			ls_SQL(7) = "DELETE FROM EnquiryAttachment"

			'EnquiryLink
			ls_SQL(8) = "DELETE FROM EnquiryLink"

			'EnquiryProduct
			ls_SQL(9) = "DELETE FROM EnquiryProduct"

			'EnquiryReassign
			ls_SQL(10) = "DELETE FROM EnquiryReassignHistory"

			'EnquiryTentativeClosureHistory
			ls_SQL(11) = "DELETE FROM EnquiryTentativeClosureHistory"

			'Followup
			ls_SQL(12) = "DELETE FROM Followup"

			'Product
			ls_SQL(13) = "DELETE FROM Product"

			'ProductAttachment
			ls_SQL(14) = "DELETE FROM ProductAttachment"

			'ProductLink
			ls_SQL(15) = "DELETE FROM ProductLink"

			'ProductOffer
			ls_SQL(16) = "DELETE FROM ProductOffer"

			'Promotion
			ls_SQL(17) = "DELETE FROM Promotion"

			'PromotionProduct
			ls_SQL(18) = "DELETE FROM PromotionProduct"

			'Quotation
			ls_SQL(19) = "DELETE FROM QuotationDetails"
			ls_SQL(20) = "DELETE FROM QuotationHeader"
			ls_SQL(21) = "DELETE FROM QuotationTax"
			ls_SQL(22) = "DELETE FROM QuotationTerms"

			'Tax
			ls_SQL(23) = "DELETE FROM Tax"

			'Team & Team Employee
			ls_SQL(24) = "DELETE FROM Team"
			ls_SQL(25) = "DELETE FROM TeamEmployee"

			'UsrChild
			ls_SQL(26) = "DELETE FROM UsrChild"

			'Profile & Profile Rights
			ls_SQL(27) = "DELETE FROM Profile WHERE ProfID > 1"
			ls_SQL(28) = "DELETE FROM ProfileRights WHERE ProfID > 1"

			ls_SQL(29) = "DELETE FROM OrderProduct"

			ls_SQL(30) = "DELETE FROM AdhocTeam"
			ls_SQL(31) = "DELETE FROM AdhocEmployee"

			For li = 0 To ls_SQL.Length - 1
				clsDataStore.Access.DeleteStatement(ls_SQL(li))
			Next

			MsgBox("Database Zapped Successfully.", MsgBoxStyle.Information, "QuotationTracker")

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' If any reminder is due now or overdue, shows the single frmReminder kept in
	''' ObjectForm.ObjFrmReminder, or brings it back to the front. Otherwise it looks up the next
	''' reminder later today and sets tmrReminder to fire at that moment.
	''' </summary>
	Private Sub wp_ShowReminder()
		Dim ldt_RemindON As Date
		' Assigning a short time string to a Date keeps only the time of day. The query result
		' below is also a time string, so DateDiff compares two times of day. For example, 14:30
		' against 15:00 gives 1800 seconds, so the interval becomes 1,800,000 ms.
		Dim ldt_nowTime As Date = Now.ToShortTimeString
		Dim ll_DiffInSeconds As Long = 0
		Dim ls_SQL As String = String.Empty
		Dim lo_conditionBuilder As New ClsConditionBuilder

		Try
			If wp_FollowupCount() > 0 Then
				If IsNothing(ObjectForm.ObjFrmReminder) Then
					ObjectForm.ObjFrmReminder = New frmReminder
					ObjectForm.ObjFrmReminder.Show()

				Else
					ObjectForm.ObjFrmReminder.Focus()
					ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Normal
				End If

			Else

				' The timer is switched off while its interval is recalculated, so it cannot fire
				' with the old value.
				tmrReminder.Enabled = False

				ls_SQL = "SELECT top 1 " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn " & _
									" FROM Enquiry "

				lo_conditionBuilder.BaseQuery = ls_SQL
				lo_conditionBuilder.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, Now.ToShortTimeString, Nothing, False)
				lo_conditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
				lo_conditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
				lo_conditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
				lo_conditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
				ls_SQL = lo_conditionBuilder.GetQuery & " ORDER BY Enquiry.enqRemindOn"

				ldt_RemindON = clsDataStore.Access.GetSingleValue(ls_SQL)

				ll_DiffInSeconds = DateDiff(DateInterval.Second, ldt_nowTime, ldt_RemindON)

				' A difference of zero or less, for example when the reminder's minute has already
				' arrived, falls back to 7,200,000 ms, which is two hours.
				If ll_DiffInSeconds <= 0 Then
					tmrReminder.Interval = 7200000

				Else
					tmrReminder.Interval = ll_DiffInSeconds * 1000
				End If

				tmrReminder.Enabled = True

			End If

		Catch ex As Exception
			' After an error the reminder timer stays off until this routine or other code enables
			' it again.
			tmrReminder.Enabled = False
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub
#End Region

#Region "QT CLOSED"

	''' <summary>
	''' Set by the first call to wp_Exit so that later calls return at once.
	''' </summary>
	Private wb_Exited As Boolean

	Private Sub wp_Exit()
		Dim lb_IsLogOut As Boolean
		Dim li_count As Integer
		Dim lo_rand As New Random
		Dim ls_ThankyouWords As String
		Dim lo_As As clsControlPanel.Attachment
		Dim lo_AttachmentS As clsControlPanel.AttachmentS


		' Exit runs once: Application.Exit below closes this form, whose FormClosed calls it again.
		If wb_Exited Then Exit Sub
		wb_Exited = True

		Try
			Me.Cursor = Cursors.WaitCursor

			' Only the PRO edition records attachment disk usage, and each store is updated only
			' when its own flag reports that it is in use.
			If lg_Edition = eQTEdition.PRO Then
				lo_As = New clsControlPanel.Attachment
				lo_AttachmentS = New clsControlPanel.AttachmentS

				If lo_As.pIsAttachment Then
					lo_As.wp_Update_DiskUsed()
				End If

				lo_As = Nothing

				If lo_AttachmentS.pIsAttachmentS Then
					lo_AttachmentS.wp_Update_DiskUsed()
				End If

				lo_AttachmentS = Nothing
			End If

			'Delete temp directory from temps , created during attachement preview function
			Try
				' This is a fixed preview folder, separate from the ws_AttachmentPath\QT_DMS
				' folder that the backup zips.
				If Directory.Exists("C:\Temp\QT_DMS") Then
					Directory.Delete("C:\Temp\QT_DMS", True)
				End If
			Catch ex As Exception
				If Err.Number <> 57 Then
					'Err.Number = 57 catches the exception when multiple runs of application uses the same temp web directory
					MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
				End If
			End Try

			' The logout timer is stopped before the session is deleted, so it cannot fire partway
			' through shutdown.
			tmrlogout.Enabled = False

			'--DELETE SESION ID
			wp_DeletesessionID()

			' License type 1 always opens the exit page. Other licenses open the renewal page only
			' when 30 or fewer days remain, with ProID added after an underscore.
			If lg_LicenseType = 1 Then
				'FREE EDITION
				wp_ProcessInfo(clsApp.Application.ExitURLFull)

			Else
				'DEMO/LICENSED EDITION
				If og_License.GetExpiryDays <= 30 Then
					'---if expiry is 30 days or less, navigate to renewal page---
					wp_ProcessInfo(clsApp.Application.ExitURL_Exp() & "_" & og_License.ProID)
				End If
			End If

			Application.Exit()

			Me.Cursor = Cursors.Arrow

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' Appending "" turns a null result into an empty string, so callers get "" when no path is
	''' stored. On an error the message is shown and the function returns Nothing.
	''' </summary>
	Private Function wf_GetBackupPath() As String
		Me.Cursor = Cursors.WaitCursor

		Try
			Dim lo_path As String = ""
			Dim ls_SQL As String = "SELECT sscText1 FROM SystemSettingsChild WHERE sscID = " & 5

			lo_path = clsDataStore.Access.GetSingleValue(ls_SQL) & ""
			Me.Cursor = Cursors.Arrow
			Return lo_path
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		Me.Cursor = Cursors.Arrow
	End Function

	Private Function wp_BackUp() As Boolean
		Try
			Dim lo_path As New clsApp.Data

			lo_path.Backup()
			lo_path = Nothing

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Function

	''' <summary>
	''' If the stored folder exists, the attachments are zipped straight away. Otherwise the user is
	''' asked to pick a folder; the Backup setting row is flagged Yes, the path is saved to row 5,
	''' and then the zip runs. Returns True once a backup has run and False when the folder dialog
	''' is cancelled. If the user declines the first prompt, the function falls through and returns
	''' its default, False.
	''' </summary>
	Private Function wp_DMS_Backup() As Boolean
		Try
			Dim ls_path As String
			Dim ls_SQL As String
			ls_path = wf_GetBackupPath()

			If Not System.IO.Directory.Exists(ls_path) Then
				If MessageBox.Show("Attachment path not set." & vbCrLf & "To continue with backup please select a Backup Path" & vbCrLf & vbCrLf & "Do you wish to continue ?", "Attachment path not defined", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
					ls_path = wp_ShowBackupDialog()

					If ls_path <> "" Then
						ls_SQL = "UPDATE SystemSettingsChild  SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & " WHERE sscID = " & modLogin.eSystemSettingsChild.Backup

						clsDataStore.Access.UpdateStatement(ls_SQL)

						' Single quotes are doubled so that a folder name containing an apostrophe
						' does not break the SQL literal.
						ls_SQL = "UPDATE SystemSettingsChild SET sscText1 = '" & ls_path.Replace("'", "''") & "' WHERE sscID = " & 5

						clsDataStore.Access.UpdateStatement(ls_SQL)

						wp_DMSBackup(ls_path)
						Return True
					Else
						MsgBox("Please set the DMS Backup Path.", MsgBoxStyle.Exclamation, "QuotationTracker")
						Return False
					End If
				End If
			Else
				wp_DMSBackup(ls_path)
				Return True
			End If

			ls_path = Nothing

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

		End Try

	End Function

	''' <summary>
	''' Returns an empty string when the dialog is cancelled, because SelectedPath on a new dialog
	''' is empty.
	''' </summary>
	Private Function wp_ShowBackupDialog() As String
		Dim fbd As New FolderBrowserDialog
		fbd.ShowDialog()
		Return fbd.SelectedPath
	End Function

	Private Sub wp_ProcessInfo(ByVal ProcessName As String)
		Try

			Dim lpProcess As New Process
			Dim lpProcessInfo As New ProcessStartInfo(ProcessName)

			' Shell execute lets a URL string open in the handler registered for it, rather than
			' being run as an executable.
			lpProcessInfo.UseShellExecute = True
			lpProcessInfo.WindowStyle = ProcessWindowStyle.Maximized

			lpProcess.StartInfo = lpProcessInfo
			Process.Start(lpProcessInfo)

			lpProcess.Dispose()
			lpProcessInfo = Nothing

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

	End Sub

	''' <summary>
	''' Zips every file under ws_AttachmentPath\QT_DMS into a .bup file placed in a subfolder for
	''' the current month.
	''' </summary>
	Private Sub wp_DMSBackup(ByVal BackupPath As String)
		Try
			Dim ls_date As String = Date.Now.ToShortDateString
			Dim ls_Time As String = Date.Now.ToLongTimeString
			Dim ls_tempPath As String = ws_AttachmentPath & "\QT_DMS"
			Dim lo_Zip As New ZipHelper
			Dim ls_backupFileName As String

			' "MMMM/yy" gives the full month name and a two-digit year. The slash is replaced with
			' a dash so the result is one folder name instead of a nested path.
			BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")

			If Not wp_CheckDirectory(BackupPath) Then
				wp_CreateDirectory(BackupPath)
			End If


			' Short date and long time text depend on the culture. Only "/" and ":" are replaced,
			' which turns a time such as 14:05:09 into 14_05_09, a valid part of a file name.
			ls_date = ls_date.Replace("/", "_")
			ls_Time = ls_Time.Replace(":", "_")

			ls_backupFileName = BackupPath & "\QT_DMS_" & ls_date & "_" & ls_Time & ".bup"

			wp_CheckValidFileName(ls_backupFileName, ls_backupFileName)

			lo_Zip.AddFilesToZip(ls_backupFileName, ls_tempPath, "*.*", True, "")
			MsgBox("Backup completed " & vbCrLf & "File Name: " & ls_backupFileName, MsgBoxStyle.Information, "QuotationTracker")

			ls_date = Nothing
			ls_Time = Nothing
			ls_backupFileName = Nothing
			BackupPath = Nothing
			lo_Zip = Nothing

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

		End Try

	End Sub
	''' <summary>
	''' Gives the result of Directory.Exists. If an exception is caught, the function returns its
	''' default, False.
	''' </summary>
	Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
		Try
			If Not Directory.Exists(FilePath) Then
				Return False
			Else
				Return True
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Function

	Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
		wp_CheckValidFileName = ""

		Try

			OldFileName.Replace("&", " ")
			OldFileName.Replace("/", " ")
			OldFileName.Replace("*", " ")
			OldFileName.Replace(".", " ")
			OldFileName.Replace("(", " ")
			OldFileName.Replace(")", " ")
			OldFileName.Replace("@", " ")
			OldFileName.Replace("$", " ")

			NewFileName = OldFileName

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Function

	''' <summary>
	''' For non-demo PRO installs, loads the attachment folder and the enable flag from the settings
	''' row with sscID 2, mapping DBNull to "" and False. Other installs get a blank path with
	''' attachments disabled.
	''' </summary>
	Private Sub wp_Retrieve_Attachment()
		Me.Cursor = Cursors.WaitCursor

		Try
			If (lg_LicenseType <> eQTLicenseType.Demo) And lg_Edition = eQTEdition.PRO Then
				Dim lo_DT_temp As New DataTable
				Dim ls_SQL As String
				ls_SQL = "SELECT sscText1,sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & 2
				lo_DT_temp = clsDataStore.Access.FillStatement(ls_SQL)

				' The code expects the settings row to exist. An empty table throws here, the
				' message is shown, and both fields keep their earlier values.
				If IsDBNull(lo_DT_temp.Rows(0)("sscText1")) Then
					ws_AttachmentPath = ""
				Else
					ws_AttachmentPath = lo_DT_temp.Rows(0)("sscText1")
				End If

				If IsDBNull(lo_DT_temp.Rows(0)("sscYesNo1")) Then
					wb_EnableAttachment = False
				Else
					wb_EnableAttachment = lo_DT_temp.Rows(0)("sscYesNo1")
				End If

			Else
				ws_AttachmentPath = ""
				wb_EnableAttachment = False
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub wp_Restore()
		Try
			Dim lo_path As New clsApp.Data

			lo_path.Restore()
			lo_path = Nothing

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' Extracts into a separate QT_DMS_Restore folder first. The live QT_DMS folder is deleted and
	''' replaced only after extraction succeeds, so a failed extraction leaves it untouched.
	''' </summary>
	Private Sub wp_DMS_Restore()
		Try
			Dim afd As New OpenFileDialog
			Dim ls_path As String = wf_GetBackupPath()
			afd.RestoreDirectory = True
			afd.InitialDirectory = ls_path
			afd.Filter = "Galbetia Bup Files(*.bup)|*.bup"
			afd.ShowDialog()

			' Cancelling the dialog leaves FileName empty, which ends the restore.
			If afd.FileName = "" Then
				Exit Sub
			End If

			Dim lo_Zip As New ZipHelper
			Dim ls_FileName As String = afd.FileName

			Dim ls_TempDir As String = ws_AttachmentPath & "\QT_DMS_Restore"
			' Any leftover temp folder from an earlier run is removed so extraction starts from an
			' empty directory.
			If Directory.Exists(ls_TempDir) Then
				Directory.Delete(ls_TempDir, True)
			End If

			'create directory
			Directory.CreateDirectory(ls_TempDir)

			lo_Zip.ExtractFilesFromZip(ls_FileName, ls_TempDir, "")

			'delete existing directory
			If Directory.Exists(ws_AttachmentPath & "\QT_DMS") Then
				Directory.Delete(ws_AttachmentPath & "\QT_DMS", True)
			End If

			' Both folders sit under ws_AttachmentPath, so this move renames the extracted folder
			' into place.
			Directory.Move(ls_TempDir, ws_AttachmentPath & "\QT_DMS")

			MsgBox("File restoration successful. ", MsgBoxStyle.Information, "QuotationTracker")
			Try
				lo_Zip = Nothing
			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
			End Try

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

	End Sub

	''' <summary>
	''' Returns True only when the highest davID in DataVersion equals 10. Any error, including a
	''' MAXDavID that cannot be compared, is shown, and the function then returns its default,
	''' False.
	''' </summary>
	Private Function wf_IsValidDataVersion() As Boolean
		Dim ldt_dv As New DataTable
		Dim ls_SQL As String
		Try
			ls_SQL = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
			clsDataStore.Access.FillStatement_Temp(ls_SQL, ldt_dv)

			If ldt_dv.Rows.Count > 0 Then
				If 10 = ldt_dv.Rows(0)("MAXDavID") Then
					Return True
				Else
					Return False
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		Finally
			ldt_dv = Nothing
			ls_SQL = Nothing
		End Try

	End Function

	''' <summary>
	''' Counts open enquiries (status 0) of the current employee that need a reminder and are due:
	''' either dated today with a time at or before now, or dated before today. For example, at
	''' 10:00 a reminder set for 09:30 today is counted, one for 11:00 is not, and one from
	''' yesterday is counted. Returns 0 on error.
	''' </summary>
	Private Function wp_FollowupCount() As Long
		Dim ll_Count As Long = 0
		Dim lo_conditionBuilder As New ClsConditionBuilder
		Dim ls_SQL_Select As String
		Dim ls_SQL_Today As String
		Dim ls_SQL_OverDue As String
		Dim ls_SQL As String

		Try
			ls_SQL_Select = "SELECT Count(*) AS Total FROM Enquiry WHERE ("
			' Each builder starts from an empty base query so that its output can be placed inside
			' one pair of the parentheses in the final WHERE.
			ls_SQL_Today = String.Empty

			lo_conditionBuilder.BaseQuery = ls_SQL_Today
			lo_conditionBuilder.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Format(Now, "HH:mm:ss"), Nothing, False)
			lo_conditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
			lo_conditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
			lo_conditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
			lo_conditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
			ls_SQL_Today = lo_conditionBuilder.GetQuery

			' A fresh builder keeps today's conditions out of the overdue group.
			lo_conditionBuilder = New ClsConditionBuilder
			ls_SQL_OverDue = String.Empty
			lo_conditionBuilder.BaseQuery = ls_SQL_OverDue
			lo_conditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
			lo_conditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
			lo_conditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
			lo_conditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
			ls_SQL_OverDue = lo_conditionBuilder.GetQuery

			' The two groups are joined with OR. Each group applies the reminder, employee and
			' status conditions on its own.
			ls_SQL = ls_SQL_Select & ls_SQL_Today & ") OR (" & ls_SQL_OverDue & ")"
			ll_Count = clsDataStore.Access.GetSingleValue(ls_SQL)

			Return ll_Count
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try

	End Function
#End Region

End Class
