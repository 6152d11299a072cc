' Acts as the MDI parent window of QuotationTracker: on load it counts four kinds of records tied
' to the logged-in employee (gl_EmpID), then sets up timers, menus and the opening dashboard for
' the current edition (lg_Edition). Child screens are opened from menu handlers with one pattern:
' if the shared form reference is Nothing a new form is created, parented to this window and
' shown, otherwise the existing one is focused and resized. Every handler traps its own exceptions
' and reports them in a critical message box titled "QuotationTracker". Closing the window runs
' wp_Exit and then ends the application.
Option Explicit On 

Imports System.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub frmMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub frmMain_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DockChanged

    End Sub

    Private Sub frmMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub


    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' wp_Exit runs before Application.Exit, so if wp_Exit throws, Application.Exit is skipped
        ' and only the message box appears; the arrow cursor is restored in both cases because the
        ' Catch does not rethrow.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Exit()
            Windows.Forms.Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts employees whose empAssignLeads and empIsActive flags are both true and whose
    ''' coordinator is the logged-in employee, storing the number in wl_CordinatorEmployee_Count;
    ''' for example, three matching rows give 3. If the query throws, the count keeps whatever value
    ''' it had before.
    ''' </summary>
    Private Sub wp_Set_Coordinator_EmployeeCount()
        Dim ua As Boolean
        Try

            Dim ws_SQL As String
            Dim wtbl_Count As DataTable
            ' The text returned by ClsValueParser.BooleanValue(True) is spliced in as the value
            ' for both flag columns, and gl_EmpID is appended as the coordinator ID.
            ws_SQL = "SELECT * FROM Employee WHERE empAssignLeads=" & ClsValueParser.BooleanValue(True) & " AND empIsActive =" & ClsValueParser.BooleanValue(True) & " AND empCoordinator_empID=  " & gl_EmpID
            wtbl_Count = clsDataStore.Access.FillStatement(ws_SQL)

            ' An empty result stores 0 and returns early, which is the same value the row count
            ' below would store.
            If wtbl_Count.Rows.Count = 0 Then
                wl_CordinatorEmployee_Count = 0
                Return
            End If

            wl_CordinatorEmployee_Count = wtbl_Count.Rows.Count

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Counts rows in Team where tIsActive is true and empID is the logged-in employee, storing the
    ''' result in wl_Team_Count; on error the earlier value is left unchanged.
    ''' </summary>
    Private Sub wp_Set_Team_TeamCount()
        Dim ua As Boolean
        Try

            Dim ws_SQL As String
            Dim wtbl_Count As DataTable
            ws_SQL = "SELECT * FROM Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True) & " AND empID=  " & gl_EmpID
            wtbl_Count = clsDataStore.Access.FillStatement(ws_SQL)

            If wtbl_Count.Rows.Count = 0 Then
                wl_Team_Count = 0
                Return
            End If

            wl_Team_Count = wtbl_Count.Rows.Count

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Counts ad hoc teams whose attReportingTo_EmpID is the logged-in employee. No active flag is
    ''' tested here, so every matching row counts.
    ''' </summary>
    Private Sub wp_Set_AdhocTeam_Count()
        Try

            Dim ws_SQL As String
            Dim wtbl_Count As DataTable
            ws_SQL = "SELECT * FROM AdhocTeam WHERE attReportingTo_EmpID =  " & gl_EmpID
            wtbl_Count = clsDataStore.Access.FillStatement(ws_SQL)

            If wtbl_Count.Rows.Count = 0 Then
                wl_AdhocTeam_Count = 0
                Return
            End If

            wl_AdhocTeam_Count = wtbl_Count.Rows.Count

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Counts ad hoc employees whose ateReportingTo_EmpID is the logged-in employee, again with no
    ''' active filter, and stores the number in wl_AdhocEmployee_Count.
    ''' </summary>
    Private Sub wp_Set_AdhocEmployee_Count()
        Try

            Dim ws_SQL As String
            Dim wtbl_Count As DataTable
            ws_SQL = "SELECT * FROM AdhocEmployee WHERE ateReportingTo_EmpID=  " & gl_EmpID
            wtbl_Count = clsDataStore.Access.FillStatement(ws_SQL)

            If wtbl_Count.Rows.Count = 0 Then
                wl_AdhocEmployee_Count = 0
                Return
            End If

            wl_AdhocEmployee_Count = wtbl_Count.Rows.Count

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Startup order is counts, attachments, timers, edition-dependent controls, user caption, then
    ''' dashboard. The four count methods catch their own errors, so a failed query does not stop
    ''' the load, but an exception from any other step skips all the steps after it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ua, ub As String
        Try
            Me.Icon = My.Resources.QT_logo
            wp_Set_Coordinator_EmployeeCount()
            wp_Set_Team_TeamCount()
            wp_Set_AdhocTeam_Count()
            wp_Set_AdhocEmployee_Count()
            wp_Retrieve_Attachment()
            ' Editions 1, 2 and 3 run without the reminder timer; any other edition value, such as
            ' 4, 5 or 7, enables it.
            If lg_Edition = 1 Or lg_Edition = 2 Or lg_Edition = 3 Then
                tmrReminder.Enabled = False
            Else
                tmrReminder.Enabled = True
            End If
            ' The logout timer is enabled for every edition.
            tmrlogout.Enabled = True
            wp_SetControlEdition()
            ' The menu tool keyed "mnuUserName" shows the logged-in employee's name as its
            ' caption.
            utmMenu.Tools("mnuUserName").SharedProps.Caption = "Logged in as " & gs_EmployeeName
            wp_ShowDashboard()
            Me.Icon = My.Resources.QT_logo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Picks one dashboard form. Unless ps_Scope is "My", the organisation dashboard is used when
    ''' its menu is enabled; otherwise the personal dashboard is used when that menu is enabled.
    ''' Because the second branch is an ElseIf, an edition that has no organisation case (for
    ''' example 6) shows nothing, and the personal dashboard is not tried.
    ''' </summary>
    Private Sub wp_ShowDashboard(Optional ByVal ps_Scope As String = "")
        Me.Cursor = Cursors.WaitCursor
        Try
            If ps_Scope <> "My" AndAlso utmMenu.Tools("mnuOrgReportDashboard").SharedProps.Enabled Then
                ' The organisation dashboard variant follows the edition: 5 gives frmDash_Org, 4
                ' or 7 gives Pro, 3 gives Std, 2 gives Bas and 1 gives Lite.
                Select Case lg_Edition
                    Case 5
                        ' A form is created and made an MDI child only the first time; later calls
                        ' focus and maximise the existing instance instead of opening a second
                        ' copy.
                        If IsNothing(objfrmDash_Org) = True Then
                            objfrmDash_Org = New frmDash_Org
                            objfrmDash_Org.MdiParent = Me
                            objfrmDash_Org.Show()
                        Else
                            objfrmDash_Org.Focus()
                            objfrmDash_Org.WindowState = FormWindowState.Maximized
                        End If
                    Case 4, 7
                        If IsNothing(go_frmDash_Org_Pro) = True Then
                            go_frmDash_Org_Pro = New frmDash_Org_Pro
                            go_frmDash_Org_Pro.MdiParent = Me
                            go_frmDash_Org_Pro.Show()
                        Else
                            go_frmDash_Org_Pro.Focus()
                            go_frmDash_Org_Pro.WindowState = FormWindowState.Maximized
                        End If
                    Case 3
                        If IsNothing(go_frmDash_Org_Std) = True Then
                            go_frmDash_Org_Std = New frmDash_Org_Std
                            go_frmDash_Org_Std.MdiParent = Me
                            go_frmDash_Org_Std.Show()
                        Else
                            go_frmDash_Org_Std.Focus()
                            go_frmDash_Org_Std.WindowState = FormWindowState.Maximized
                        End If
                    Case 2
                        If IsNothing(go_frmDash_Org_Bas) = True Then
                            go_frmDash_Org_Bas = New frmDash_Org_Bas
                            go_frmDash_Org_Bas.MdiParent = Me
                            go_frmDash_Org_Bas.Show()
                        Else
                            go_frmDash_Org_Bas.Focus()
                            go_frmDash_Org_Bas.WindowState = FormWindowState.Maximized
                        End If
                    Case 1
                        If IsNothing(go_frmDash_Org_Lite) = True Then
                            go_frmDash_Org_Lite = New frmDash_Org_Lite
                            go_frmDash_Org_Lite.MdiParent = Me
                            go_frmDash_Org_Lite.Show()
                        Else
                            go_frmDash_Org_Lite.Focus()
                            go_frmDash_Org_Lite.WindowState = FormWindowState.Maximized
                        End If
                End Select
            ElseIf utmMenu.Tools("mnuMyDashboard").SharedProps.Enabled Then
                ' Only editions 5, 4 and 7 have a personal dashboard. For example, edition 3 with
                ' ps_Scope "My" reaches this Select and shows nothing.
                Select Case lg_Edition
                    Case 5
                        If IsNothing(objfrmDash_My) = True Then
                            objfrmDash_My = New frmDash_My
                            objfrmDash_My.MdiParent = Me
                            objfrmDash_My.Show()
                        Else
                            objfrmDash_My.Focus()
                            objfrmDash_My.WindowState = FormWindowState.Maximized
                        End If
                    Case 4, 7
                        If IsNothing(go_frmDash_My_Pro) = True Then
                            go_frmDash_My_Pro = New frmDash_My_Pro
                            go_frmDash_My_Pro.MdiParent = Me
                            go_frmDash_My_Pro.Show()
                        Else
                            go_frmDash_My_Pro.Focus()
                            go_frmDash_My_Pro.WindowState = FormWindowState.Maximized
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' The cursor is reset whether or not an exception occurs.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' The new-enquiry screen is told it was opened in the "My" context through CallingFrm before
    ''' it is shown.
    ''' </summary>
    Private Sub tsmSelfEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmNewEnquiry_My) = True Then
                ObjFrmNewEnquiry_My = New frmNewEnquiry
                ObjFrmNewEnquiry_My.CallingFrm = "My"
                ObjFrmNewEnquiry_My.MdiParent = Me
                ObjFrmNewEnquiry_My.Show()
            Else
                ObjFrmNewEnquiry_My.Focus()
                ObjFrmNewEnquiry_My.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The reassign screen receives "Organization" as its CallingFrm.
    ''' </summary>
    Private Sub tsmReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmReAssignEnquiry) = True Then
                ObjFrmReAssignEnquiry = New frmReAssignEnquiry
                ObjFrmReAssignEnquiry.CallingFrm = "Organization"
                ObjFrmReAssignEnquiry.MdiParent = Me
                ObjFrmReAssignEnquiry.Show()
            Else
                ObjFrmReAssignEnquiry.Focus()
                ObjFrmReAssignEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub tsmPromotionCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' No form of the program is the promotion screen (frmPromotion).
            MsgBox(gs_PendingMSG, MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Unlike FormClosed, this handler calls only wp_Exit and does not call Application.Exit
    ''' itself.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub tsmQuotation_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub tsmColdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' No form of the program is the cold-call screen (frmColdCallFollowUp).
            MsgBox(gs_PendingMSG, MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The reports screen is a single MDI child instance that is maximised when it is reopened.
    ''' </summary>
    Private Sub tsmReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmReports) = True Then
                ObjFrmReports = New frmReports
                ObjFrmReports.MdiParent = Me
                ObjFrmReports.Show()
            Else
                ObjFrmReports.Focus()
                ObjFrmReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The reminder form is shown without an MdiParent, so it opens as a separate top-level window.
    ''' It shares ObjFrmReminder with tsmMy_Reminder_Click, so both menu items reach the same
    ''' instance.
    ''' </summary>
    Private Sub tsmReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmReminder) = True Then
                ObjFrmReminder = New frmReminder
                ObjFrmReminder.Show()
            Else
                ObjFrmReminder.Focus()
                ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub tsmUploadParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' The dashboard is requested with no scope, so the organisation dashboard is preferred
    ''' whenever its menu is enabled.
    ''' </summary>
    Private Sub tsmDashBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_ShowDashboard()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' An existing SMS window is restored to Normal size rather than maximised, unlike most other
    ''' child screens.
    ''' </summary>
    Private Sub tsmSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(objfrmSMS) = True Then
                objfrmSMS = New frmSMS
                objfrmSMS.MdiParent = Me
                objfrmSMS.Show()
            Else
                objfrmSMS.Focus()
                objfrmSMS.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The e-mail screen follows the SMS pattern, reusing one instance and restoring it to Normal
    ''' when it is already open.
    ''' </summary>
    Private Sub tsmMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(objfrmEmail) = True Then
                objfrmEmail = New frmEmail
                objfrmEmail.MdiParent = Me
                objfrmEmail.Show()
            Else
                objfrmEmail.Focus()
                objfrmEmail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the reminder window through the same reference and top-level behaviour as
    ''' tsmReminder_Click.
    ''' </summary>
    Private Sub tsmMy_Reminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmReminder) = True Then
                ObjFrmReminder = New frmReminder
                ObjFrmReminder.Show()
            Else
                ObjFrmReminder.Focus()
                ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The change-password screen is one MDI child instance, which is focused and maximised if it
    ''' is already open.
    ''' </summary>
    Private Sub tsmChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjFrmChangePassword) = True Then
                ObjFrmChangePassword = New frmChangePassword
                ObjFrmChangePassword.MdiParent = Me
                ObjFrmChangePassword.Show()
            Else
                ObjFrmChangePassword.Focus()
                ObjFrmChangePassword.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


End Class
