' Implements the page-by-page flow of the setup wizard form, along with the visual feedback for
' its navigation buttons and the checks on its employee and team pages. A Next click first
' validates the login page when that page is showing, then dispatches on lg_Edition to an
' edition-specific routine. That routine matches the current tab's caption and selects the page
' that follows it in that edition's sequence. Previous clicks dispatch the same way to the
' wp_Previous_* routines. The Previous button, the Next button and the Finish button are shown or
' hidden as the user moves from the first page to the last, and most handlers show a wait cursor
' while they run and report any exception in a critical message box.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Buttons Operations "

    ''' <summary>
    ''' Each navigation button swaps its background image between a magenta version while the
    ''' pointer rests on it and a gray version once the pointer leaves, and every pair of hover and
    ''' leave handlers below follows this pattern.
    ''' </summary>
    Private Sub btnPrevRegion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevRegion.MouseHover
        Try
            btnPrevRegion.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnPrevRegion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevRegion.MouseLeave
        Try
            btnPrevRegion.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Buttons that move forward use the "next" image pair, while the skip buttons and the previous
    ''' buttons use their own pairs.
    ''' </summary>
    Private Sub btnNxtStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtStatus.MouseHover
        Try
            btnNxtStatus.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    Private Sub btnNxtStatus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtStatus.MouseLeave
        Try
            btnNxtStatus.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    Private Sub btnSkipStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipStatus.MouseHover
        Try
            btnSkipStatus.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnSkipStatus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipStatus.MouseLeave
        Try
            btnSkipStatus.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnPrevFT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevFT.MouseHover
        Try
            btnPrevFT.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnPrevFT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevFT.MouseLeave
        Try
            btnPrevFT.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    Private Sub btnNxtFinish_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtFinish.MouseHover
        Try
            btnNxtFinish.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    Private Sub btnNxtFinish_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtFinish.MouseLeave
        Try
            btnNxtFinish.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub
    Private Sub btnSkip_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkip.MouseHover
        Try
            btnSkip.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnSkip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkip.MouseLeave
        Try
            btnSkip.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnPrevStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevStatus.MouseHover
        Try
            btnPrevStatus.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnPrevStatus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevStatus.MouseLeave
        Try
            btnPrevStatus.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
    End Sub

    Private Sub btnFinish_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinish.MouseHover

    End Sub

    Private Sub btnFinish_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinish.MouseLeave

    End Sub


#End Region

#Region " Tab Employee Operations "

    ''' <summary>
    ''' Runs when focus leaves the employee box and checks the typed names against the licensed user
    ''' count; license type 1 skips the check entirely.
    ''' </summary>
    Private Sub txtEmployee_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmployee.Leave
        Dim lo_Emp() As String
        Dim ls_sql As String
        Dim ln_Currline As Long, ln_PrevLine As Long, ln_TotIns As Long
        Dim lb_YesNo As Long
        Try
            Dim lLicensetype As Long = lg_LicenseType
            Select Case lLicensetype
                Case 1
                Case Else
                    ' Each line of the multiline box counts as one new employee.
                    lo_Emp = txtEmployee.Lines
                    ' Only active employees count toward the limit, and the active flag value is
                    ' built by ClsValueParser and placed into the SQL text.
                    ls_sql = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                    ln_Currline = clsDataStore.Access.GetSingleValue(ls_sql)
                    ln_TotIns = lo_Emp.Length + ln_Currline
                    ' ln_PrevLine is the number of users over the limit, for example 10 licensed
                    ' users, 8 active and 5 typed lines give a total of 13 and an excess of 3.
                    ln_PrevLine = ln_TotIns - og_License.NoOfUsers
                    If ln_TotIns > og_License.NoOfUsers Then
                        ' Answering No leaves the typed lines untouched, while Yes trims the box
                        ' so that the total fits the limit.
                        lb_YesNo = MsgBox("Your no. of Licensed user(s) have exceeded the max limit of " & og_License.NoOfUsers & " user(s)" & vbNewLine & "Do you wish to Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                        If lb_YesNo = MsgBoxResult.Yes Then
                            ' The VB bound is an upper index, so with 5 lines and an excess of 3
                            ' the array has indices 0 to 2, and only the first 2 lines are copied
                            ' while the third slot stays Nothing. If the excess is larger than the
                            ' number of typed lines, the size and length go negative and the
                            ' resulting exception ends up in the Catch message box.
                            Dim ArrString(txtEmployee.Lines.Length - ln_PrevLine) As String 'this rearrange the array from back to contentent within the ln_ PrevLine
                            System.Array.Copy(txtEmployee.Lines, ArrString, txtEmployee.Lines.Length - ln_PrevLine)
                            txtEmployee.Lines = ArrString
                        Else
                            Exit Sub
                        End If
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' rbNoteam and rbTeam mirror each other, and both handlers fire when the selection moves
    ''' between them, so the team name box and cboTM end up in the same enabled state whichever one
    ''' runs last.
    ''' </summary>
    Private Sub rbNoteam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNoteam.CheckedChanged
        Try
            If rbNoteam.Checked = True Then
                txtTeam.Enabled = False
                cboTM.Enabled = False
            Else
                txtTeam.Enabled = True
                cboTM.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    Private Sub rbTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTeam.CheckedChanged
        Try
            If rbTeam.Checked = True Then
                ' The team owner list is reloaded every time the team option becomes checked, and
                ' this happens before the controls are enabled and focus is set on the team name.
                wp_LoadTeamOwner()
                txtTeam.Enabled = True
                cboTM.Enabled = True
                txtTeam.Focus()
            Else
                txtTeam.Enabled = False
                cboTM.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub


#End Region

#Region " Form and Button Operations "
    ''' <summary>
    ''' Prepares the wizard when it opens; the edition-specific control setup runs after the tab
    ''' strip and the Previous button have been configured.
    ''' </summary>
    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.QT_logo
            ' Shrinking the tab item size to almost nothing hides the tab headers, so pages change
            ' only through the Next and Previous buttons.
            tcWizard.ItemSize = New System.Drawing.Size(0, 1)
            ' There is nothing to go back to from the first page, and Previous only becomes
            ' visible once the login page has been passed.
            btnPreviousMain.Visible = False
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Closing the form is the whole effect of this handler, and the skip button below does exactly
    ''' the same.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
            Me.Icon = My.Resources.QT_logo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Moves back a page using the routine for the current edition; the codes used are 1, 2, 3, 4,
    ''' 7 and 5, and any other value leaves the page unchanged.
    ''' </summary>
    Private Sub btnPreviousMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousMain.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 1 'Lite
                    wp_Previous_Lite()
                Case 2 'Basic
                    wp_Previous_Basic()
                Case 3 'Standard
                    wp_Previous_Standard()
                Case 4 'Professional
                    wp_Previous_Professional()
                Case 7 'Premium
                    wp_Previous_Premium()
                Case 5 'Enterprise
                    wp_Previous_Enterprise()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSkipMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipMain.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
            Me.Icon = My.Resources.QT_logo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Checks the login page fields in a fixed order, and the first failure shows a message, marks
    ''' the field in epWizard and returns False. Each field that passes has its error mark cleared,
    ''' so earlier marks disappear once they are corrected. The Exit Function paths skip the cursor
    ''' reset at the end, so btnNextMain restores the arrow after calling this. If an exception is
    ''' raised, the function returns its default value of False.
    ''' </summary>
    Private Function wf_IsValid_Login() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Try
            If txtLoginName.Text = "" Then
                MsgBox("Login name cannot be blank", MsgBoxStyle.Exclamation, My.Application.Info.AssemblyName)
                epWizard.SetError(txtLoginName, "Login name cannot be blank")
                wf_IsValid_Login = False : Exit Function
            Else : epWizard.SetError(txtLoginName, "")
            End If

            If txtPassword.Text = "" Then
                MsgBox("Password cannot be blank", MsgBoxStyle.Exclamation, My.Application.Info.AssemblyName)
                epWizard.SetError(txtPassword, "Password cannot be blank")
                txtPassword.Focus()
                wf_IsValid_Login = False : Exit Function
            Else : epWizard.SetError(txtPassword, "")
            End If

            If txtReEnterPassword.Text = "" Then
                MsgBox("Password cannot be blank", MsgBoxStyle.Exclamation, My.Application.Info.AssemblyName)
                epWizard.SetError(txtReEnterPassword, "Password cannot be blank")
                txtReEnterPassword.Focus()
                wf_IsValid_Login = False : Exit Function
            Else : epWizard.SetError(txtReEnterPassword, "")
            End If

            ' A mismatch is reported on the re-entry box rather than on the first password box.
            If txtPassword.Text <> txtReEnterPassword.Text Then
                MsgBox("Password does not match", MsgBoxStyle.Exclamation, My.Application.Info.AssemblyName)
                epWizard.SetError(txtReEnterPassword, "Password does not match")
                wf_IsValid_Login = False : Exit Function
            Else : epWizard.SetError(txtReEnterPassword, "")
            End If

            wf_IsValid_Login = True : Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try

        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Validation runs only when the login page is showing, and a failure uses Exit Try to skip the
    ''' page change while still reaching the cursor reset at the end.
    ''' </summary>
    Private Sub btnNextMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextMain.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If tcWizard.SelectedTab.Text = tpLoginDetails.Text Then
                If wf_IsValid_Login() = False Then Exit Try
            End If
            ' Dispatches to the Next routine for the edition, using the same codes as
            ' btnPreviousMain_Click, and an unmatched code does nothing.
            Select Case lg_Edition
                Case 1 'Lite
                    wp_Next_Lite()
                Case 2 'Basic
                    wp_Next_Basic()
                Case 3 'Standard
                    wp_Next_Standard()
                Case 4 'Professional
                    wp_Next_Professional()
                Case 7 'Premium
                    wp_Next_Premium()
                Case 5 'Enterprise
                    wp_Next_Enterprise()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The Lite sequence is Intro, Login, Business Type, Employee, Product and then Finish. Pages
    ''' are matched by caption text, so two pages with the same caption would both resolve to the
    ''' first matching Case.
    ''' </summary>
    Private Sub wp_Next_Lite()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tcWizard.SelectedTab.Text
                Case tpIntro.Text
                    tcWizard.SelectedTab = tpLoginDetails
                Case tpLoginDetails.Text
                    ' Leaving the login page is the point where going back becomes possible.
                    btnPreviousMain.Visible = True
                    tcWizard.SelectedTab = tpBusinessType
                Case tpBusinessType.Text
                    tcWizard.SelectedTab = tpEmployee
                Case tpEmployee.Text
                    tcWizard.SelectedTab = tpProduct
                Case tpProduct.Text
                    ' On the last page Finish replaces Next, and because no Case matches the
                    ' Finish caption, Next would do nothing there anyway.
                    tcWizard.SelectedTab = tpFinish
                    btnFinish.Visible = True
                    btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The Basic sequence is the same as Lite, with a follow-up page inserted between Product and
    ''' Finish.
    ''' </summary>
    Private Sub wp_Next_Basic()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tcWizard.SelectedTab.Text
                Case tpIntro.Text
                    tcWizard.SelectedTab = tpLoginDetails
                Case tpLoginDetails.Text
                    btnPreviousMain.Visible = True
                    tcWizard.SelectedTab = tpBusinessType
                Case tpBusinessType.Text
                    tcWizard.SelectedTab = tpEmployee
                Case tpEmployee.Text
                    tcWizard.SelectedTab = tpProduct
                Case tpProduct.Text
                    tcWizard.SelectedTab = tpFollowup
                Case tpFollowup.Text
                    tcWizard.SelectedTab = tpFinish
                    btnFinish.Visible = True
                    btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The Standard sequence is the same as Lite, with a report title page inserted between Product
    ''' and Finish.
    ''' </summary>
    Private Sub wp_Next_Standard()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tcWizard.SelectedTab.Text
                Case tpIntro.Text
                    tcWizard.SelectedTab = tpLoginDetails
                Case tpLoginDetails.Text
                    btnPreviousMain.Visible = True
                    tcWizard.SelectedTab = tpBusinessType
                Case tpBusinessType.Text
                    tcWizard.SelectedTab = tpEmployee
                Case tpEmployee.Text
                    tcWizard.SelectedTab = tpProduct
                Case tpProduct.Text
                    tcWizard.SelectedTab = tpReportTitle
                Case tpReportTitle.Text
                    tcWizard.SelectedTab = tpFinish
                    btnFinish.Visible = True
                    btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies control changes for each edition when the form loads; only the Lite code has a Case,
    ''' and that Case contains no statements, so every edition currently leaves the controls as they
    ''' are.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 1 'Lite
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The Enterprise sequence is the longest: after Employee it passes through Team, Product,
    ''' Brand, Region and Report Title before reaching Finish.
    ''' </summary>
    Private Sub wp_Next_Enterprise()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tcWizard.SelectedTab.Text
                Case tpIntro.Text
                    tcWizard.SelectedTab = tpLoginDetails
                Case tpLoginDetails.Text
                    btnPreviousMain.Visible = True
                    tcWizard.SelectedTab = tpBusinessType
                Case tpBusinessType.Text
                    tcWizard.SelectedTab = tpEmployee
                Case tpEmployee.Text
                    tcWizard.SelectedTab = tpTeam
                Case tpTeam.Text
                    tcWizard.SelectedTab = tpProduct
                Case tpProduct.Text
                    tcWizard.SelectedTab = tpBrand
                Case tpBrand.Text
                    tcWizard.SelectedTab = tpRegion
                Case tpRegion.Text
                    tcWizard.SelectedTab = tpReportTitle
                Case tpReportTitle.Text
                    tcWizard.SelectedTab = tpFinish
                    btnFinish.Visible = True
                    btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
