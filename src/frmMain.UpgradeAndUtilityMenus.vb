' Menu handlers on the main MDI form that open child windows, report the data version, run
' stepwise database upgrades and watch for a lost login session. Most child windows live in shared
' references (ObjectForm fields or fields passed to wp_ShowChild), so a repeat click reuses the
' open window instead of creating another. Each upgrade handler reads the highest davID in
' DataVersion and, by a Select Case on it, either calls wp_StartMigration with a target version or
' shows a message. The tmrlogout tick compares the session id stored for this employee with
' gs_SessionID and ends the application when they differ. Handlers show any exception in a
' critical message box.
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabs
Imports Infragistics.Win
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps a single SMS window: it is created and parented to this form only while the shared
    ''' reference is Nothing, otherwise the open one is reused.
    ''' </summary>
    Private Sub tsmOrg_SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            If IsNothing(ObjectForm.objfrmSMS) Then
                ObjectForm.objfrmSMS = New frmSMS
                ObjectForm.objfrmSMS.MdiParent = Me

                ' Set before Show, so the value is already in place when the form's Load event
                ' runs on first show. The organisation's SMS goes to its employees.
                ObjectForm.objfrmSMS.p_CallingFrm = "Employee"
                ObjectForm.objfrmSMS.Show()
            Else

                ' A repeat click brings the existing window forward and returns it to normal size,
                ' even if the user had minimized or maximized it.
                ObjectForm.objfrmSMS.Focus()
                ObjectForm.objfrmSMS.WindowState = FormWindowState.Normal

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same single-window pattern as the SMS handler, using the shared email form reference, and
    ''' also opened for employees.
    ''' </summary>
    Private Sub tsmOrg_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            If IsNothing(ObjectForm.objfrmEmail) Then
                ObjectForm.objfrmEmail = New frmEmail
                ObjectForm.objfrmEmail.MdiParent = Me

                ObjectForm.objfrmEmail.p_CallingFrm = "Employee"
                ObjectForm.objfrmEmail.Show()
            Else
                ' Reuses the open email window and restores it to normal size, rather than
                ' creating a second copy.
                ObjectForm.objfrmEmail.Focus()
                ObjectForm.objfrmEmail.WindowState = FormWindowState.Normal

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The three monthly-report handlers differ only in which form field is used and which
    ''' CallingFrm value ("My", "Team" or "Organization") the setup lambda assigns, so each scope
    ''' keeps its own window.
    ''' </summary>
    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_ShowChild(objfrmMonthlyReport_My, Sub(f) f.CallingFrm = "My")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_ShowChild(objfrmMonthlyReport_Team, Sub(f) f.CallingFrm = "Team")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_ShowChild(objfrmMonthlyReport_Org, Sub(f) f.CallingFrm = "Organization")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmOrg_ControlPanel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Unlike the report handlers, no setup action is passed, so the control panel is shown
            ' with its default settings.
            wp_ShowChild(ObjFrmCpNew)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmOrg_CurrentDatabaseVersion_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ls_SQL As String = String.Empty
        Dim li_DBVersion As Int16 = 0

        Try
            ' MAX over davID is read as the current data version, so the highest recorded version
            ' id is what gets reported.
            ls_SQL = "SELECT MAX(davID) FROM Dataversion"
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' The result is held in an Int16 and widened with CInt only for the message text.
            MsgBox("Current Data Version : " & CInt(li_DBVersion), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "QuotationTracker")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the migration only when the current version is exactly 1; versions 2 to 5 get an
    ''' "already updated" message, and any other value (for example 0 or 6) matches no case and the
    ''' click does nothing.
    ''' </summary>
    Private Sub tsmOrg_Upgrade1to2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_SQL As String
        Dim li_DBVersion As Integer

        Try
            ls_SQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            Select Case li_DBVersion
                Case 1

                    Me.Cursor = Cursors.WaitCursor
                    ' Try/Finally puts the arrow cursor back even if the migration throws, before
                    ' the outer Catch shows the error.
                    Try
                        wp_StartMigration(2)
                    Finally
                        Me.Cursor = Cursors.Arrow
                    End Try

                Case 2
                    MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 3
                    MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 4
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 5
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Migrates only from version 2 to 3; at version 1 the user is told to run the 1-to-2 step
    ''' first, and versions 3 to 5 are reported as already updated.
    ''' </summary>
    Private Sub tsmOrg_Upgrade2to3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_SQL As String
        Dim li_DBVersion As Integer

        Try
            ls_SQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            Select Case li_DBVersion
                Case 1
                    MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 2

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(3)
                    Me.Cursor = Cursors.Arrow

                Case 3
                    MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 4
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 5
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Migrates only from version 3 to 4; versions 1 and 2 are sent back to the earlier step, and 4
    ''' or 5 are reported as already updated.
    ''' </summary>
    Private Sub tsmOrg_Upgrade3to4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_SQL As String
        Dim li_DBVersion As Integer

        Try
            ls_SQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            Select Case li_DBVersion
                Case 1
                    MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 2
                    MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 3

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(4)
                    Me.Cursor = Cursors.Arrow

                Case 4
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 5
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens or reuses the personal reports window, setting CallingFrm to "My" through the setup
    ''' lambda.
    ''' </summary>
    Private Sub tsmMyReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_ShowChild(ObjectForm.ObjFrmReport_My, Sub(f) f.CallingFrm = "My")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    Private Sub tsmiQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The quotation window is told through the CallingMenu enum, not a string, that it was
            ' opened from the "My" menu.
            wp_ShowChild(ObjectForm.ObjfrmMy_Quotation, Sub(f) f.CallingMenu = frmQuotation.CallingMenuList.My)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Single-window pattern for the create-database form; unlike the SMS and email handlers, a
    ''' repeat click maximizes the existing window.
    ''' </summary>
    Private Sub tsmiCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmCreateDatabase) Then
                ObjectForm.ObjFrmCreateDatabase = New frmCreateDatabase
                ObjectForm.ObjFrmCreateDatabase.MdiParent = Me
                ObjectForm.ObjFrmCreateDatabase.Show()
            Else
                ObjectForm.ObjFrmCreateDatabase.Focus()
                ObjectForm.ObjFrmCreateDatabase.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub


    Private Sub tsmiQuotation_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tsmiWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' No MdiParent is set here, so the wizard opens outside this form's MDI area.
            frmWizard.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiforcelogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' A new force-login window is built on every click with no shared reference, so
            ' repeated clicks open several copies.
            Dim L_objfrmForceLogin = New frmForceLogin()

            L_objfrmForceLogin.MdiParent = Me
            L_objfrmForceLogin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Detects that this login is no longer the active one: another login or a forced logout writes
    ''' a different usrSessionID for the employee, and the next tick sees it differ from
    ''' gs_SessionID.
    ''' </summary>
    Private Sub tmrlogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrlogout.Tick
        Try
            ' Checks the session id stored for the current employee (gl_EmpID) in the Employee
            ' table.
            Dim ls_SQL As String = " SELECT usrSessionID From Employee Where empId = " & gl_EmpID
            Dim ls_userSessionID As String = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' Example: this client holds session "A"; a second login with the same id stores "B",
            ' so "B" <> "A" and the application closes.
            If ls_userSessionID <> gs_SessionID Then
                ' The timer is stopped before the modal box, so further ticks cannot open more
                ' messages while the user reads this one.
                tmrlogout.Enabled = False
                Call MsgBox("You login has been terminated, possible cause" & vbCrLf & _
                                "- Administrator may have terminated (Forced logout) your session." & vbCrLf & _
                                "- Another user may have logged in using same login id.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                Application.Exit()

            End If
        Catch ex As Exception
            ' After a failed query the timer stays off, so the error is shown once, and session
            ' checking stops for the rest of the run.
            tmrlogout.Enabled = False
            Call MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Each click runs a single migration step chosen by the current version, not the whole chain;
    ''' starting at 4, one click migrates to 5, a second reads 5 and migrates to 6, and a third
    ''' reads 6 and reports it is up to date.
    ''' </summary>
    Private Sub tsmupgradedatabase5to6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_SQL As String
        Dim li_DBVersion As Integer

        Try
            ls_SQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            Select Case li_DBVersion
                Case 1
                    MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 2
                    MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                ' From version 3 this handler also performs the 3-to-4 step, so users at 3 can
                ' reach 6 through this menu alone by clicking three times.
                Case 3

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(4)
                    Me.Cursor = Cursors.Arrow
                Case 4

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(5)
                    Me.Cursor = Cursors.Arrow
                Case 5

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(6)
                    Me.Cursor = Cursors.Arrow
                Case 6
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same one-step-per-click rule as the 5-to-6 handler, with a final step to 7; from version 5
    ''' it takes two clicks (5 to 6, then 6 to 7), and a third click reports version 7 as current.
    ''' </summary>
    Private Sub tsmupgradedatabase6to7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ls_SQL As String
        Dim li_DBVersion As Integer

        Try
            ls_SQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            li_DBVersion = clsDataStore.Access.GetSingleValue(ls_SQL)
            Select Case li_DBVersion
                Case 1
                    MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 2
                    MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Case 3

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(4)
                    Me.Cursor = Cursors.Arrow
                Case 4

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(5)
                    Me.Cursor = Cursors.Arrow
                Case 5

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(6)
                    Me.Cursor = Cursors.Arrow
                Case 6

                    Me.Cursor = Cursors.WaitCursor
                    wp_StartMigration(7)
                    Me.Cursor = Cursors.Arrow
                ' Versions above 7, or values such as 0, match no case and the click ends
                ' silently.
                Case 7
                    MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

End Class
