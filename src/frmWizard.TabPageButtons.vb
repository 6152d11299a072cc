Imports System.Data.SqlClient 
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.Math

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Core
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Shared
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data.Styles
Imports Infragistics.UltraChart.Resources
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

#Region "Members Data"

    ''' <summary>
    ''' Drives a tabbed wizard: Next and Previous buttons move tcWizard between its tab pages, Skip
    ''' buttons close the form, the Finish button hands off to wp_Add, and mouse hover and leave
    ''' handlers swap button images between magenta and gray variants. Several routes read the
    ''' shared field lg_Edition, so that for values 1 and 6 the forward and back steps go around
    ''' tpRegion and tpStatus, while other values visit those pages. wp_LoadTeamOwner fills the
    ''' cboTM combo from the lines currently typed into txtEmployee, so the combo only reflects that
    ''' text as of its last call. Every method catches its own exceptions and reports them in a
    ''' critical message box titled QuotationTracker, so no error leaves the form's event handlers.
    ''' </summary>
    Private Sub wp_LoadTeamOwner()
        Try
            Dim cboValue As String
            ' Lines splits the multiline text box at its line breaks; if the box yields no lines
            ' the loop below runs no times and the combo is left empty after the Clear.
            Dim tempCboStr() As String = txtEmployee.Lines
            Dim i As Integer
            ' Clearing first makes each call rebuild the list from scratch, so calling this twice
            ' does not double the items.
            cboTM.Items.Clear()
            For i = 0 To tempCboStr.Length - 1
                cboValue = tempCboStr(i).ToString
                ' Empty lines are dropped, but a line holding only spaces is not equal to "" and
                ' is still added, and a repeated name is added once per occurrence. Example: lines
                ' "Ann", "", "Bob", "Ann" give the items Ann, Bob, Ann.
                If cboValue <> "" Then
                    cboTM.Items.Add(cboValue)
                End If
            Next
        Catch ex As Exception
            ' The error is shown and swallowed, so the combo can be left holding only the lines
            ' added before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Button Events and Methods"

    ''' <summary>
    ''' Moves to tpEmployee by assigning SelectedTab directly; nothing on the current page is
    ''' checked before it is left.
    ''' </summary>
    Private Sub btnPrevEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevEmp.Click
        Try
            tcWizard.SelectedTab = tpEmployee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Forward step to tpProduct, taken the same way for every lg_Edition value.
    ''' </summary>
    Private Sub btnNxtProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtProduct.Click
        Try
            tcWizard.SelectedTab = tpProduct
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skip ends the wizard by closing the form at once; among these handlers only btnFinish calls
    ''' wp_Add, so nothing entered so far is saved by this path.
    ''' </summary>
    Private Sub btnSkipTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipTeam.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form the same way as the other Skip buttons, without passing through the finish
    ''' page.
    ''' </summary>
    Private Sub btnSkipProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipProduct.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The target depends on lg_Edition: 1 selects tpEmployee, 6 goes straight to tpIntro, and any
    ''' other value selects tpTeam. Example: with lg_Edition = 6 a click lands on tpIntro.
    ''' </summary>
    Private Sub btnPrevTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevTeam.Click
        Try
            Select Case lg_Edition
                Case 1
                    tcWizard.SelectedTab = tpEmployee
                Case 6
                    tcWizard.SelectedTab = tpIntro
                Case Else
                    tcWizard.SelectedTab = tpTeam
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' For lg_Edition 1 or 6 the region page is jumped over and the wizard lands on tpFollowup;
    ''' other values open tpRegion. btnPrevRegion, btnNxtStatus and btnPrevStatus test the same two
    ''' values, so a change to the set here needs the same change there to keep forward and back
    ''' routes matching.
    ''' </summary>
    Private Sub btnNxtRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtRegion.Click
        Try
            Select Case lg_Edition
                Case 1, 6
                    tcWizard.SelectedTab = tpFollowup
                Case Else
                    tcWizard.SelectedTab = tpRegion
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving, like every Skip button.
    ''' </summary>
    Private Sub btnSkipRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipRegion.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns to tpProduct, the same page btnNxtProduct opens.
    ''' </summary>
    Private Sub btnPrevProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevProduct.Click
        Try
            tcWizard.SelectedTab = tpProduct
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens tpFollowup whatever lg_Edition holds, unlike btnNxtRegion, which reaches that page
    ''' only for values 1 and 6.
    ''' </summary>
    Private Sub btnNxtFollwup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.Click
        Try
            tcWizard.SelectedTab = tpFollowup
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub btnSkipFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipFT.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of btnNxtRegion: for lg_Edition 1 or 6, where the region page was skipped going
    ''' forward, Back goes to tpProduct; other values go to tpRegion. Example: lg_Edition = 1 gives
    ''' tpProduct, lg_Edition = 3 gives tpRegion.
    ''' </summary>
    Private Sub btnPrevRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevRegion.Click
        Try
            Select Case lg_Edition
                Case 1, 6
                    tcWizard.SelectedTab = tpProduct
                Case Else
                    tcWizard.SelectedTab = tpRegion
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' For lg_Edition 1 or 6 the status page is skipped and tpFinish opens directly; other values
    ''' open tpStatus first.
    ''' </summary>
    Private Sub btnNxtStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtStatus.Click
        Try
            Select Case lg_Edition
                Case 1, 6
                    tcWizard.SelectedTab = tpFinish
                Case Else
                    tcWizard.SelectedTab = tpStatus
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub btnSkipStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipStatus.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns to tpFollowup with no lg_Edition test.
    ''' </summary>
    Private Sub btnPrevFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevFT.Click
        Try
            tcWizard.SelectedTab = tpFollowup
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reaches tpFinish for every lg_Edition; the edition shortcut to this page lives only in
    ''' btnNxtStatus.
    ''' </summary>
    Private Sub btnNxtFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFinish.Click
        Try
            tcWizard.SelectedTab = tpFinish
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The only handler here that calls wp_Add; the wait cursor is set before the Try so it covers
    ''' the whole call.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Add()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The Arrow cursor is restored outside the Try block, so it comes back both when wp_Add
        ' succeeds and when its exception has been caught and shown. The form is not closed by
        ' this handler.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closes the form without calling wp_Add.
    ''' </summary>
    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of btnNxtStatus: for lg_Edition 1 or 6 Back returns to tpFollowup, skipping the
    ''' status page; other values select tpStatus.
    ''' </summary>
    Private Sub btnPrevStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevStatus.Click
        Try
            Select Case lg_Edition
                Case 1, 6
                    tcWizard.SelectedTab = tpFollowup
                Case Else
                    tcWizard.SelectedTab = tpStatus
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' MouseHover is raised only once the pointer has rested over the button, not the moment it
    ''' enters, so the magenta image can appear after a short pause; the matching MouseLeave handler
    ''' puts the gray image back. Only some buttons have such a pair; btnSkipStatus, btnFinish,
    ''' btnSkip, btnPrevRegion, btnNxtStatus, btnPrevFT, btnNxtFinish and btnPrevStatus get no image
    ''' swap from these handlers.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseHover
        Try
            btnNxtEmployee.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Assigns a fixed gray image rather than toggling, so a hover that never fired still leaves
    ''' the button gray.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseLeave
        Try
            btnNxtEmployee.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The close button on the intro page uses the skip image set.
    ''' </summary>
    Private Sub btnIntroClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseHover
        Try
            btnIntroClose.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Puts back the gray skip image when the pointer leaves.
    ''' </summary>
    Private Sub btnIntroClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseLeave
        Try
            btnIntroClose.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' btnIntro uses the previous image set.
    ''' </summary>
    Private Sub btnIntro_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseHover
        Try
            btnIntro.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the gray previous image.
    ''' </summary>
    Private Sub btnIntro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseLeave
        Try
            btnIntro.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Next image set for the team page's forward button.
    ''' </summary>
    Private Sub btnNextTeam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextTeam.MouseHover
        Try
            btnNextTeam.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNextTeam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextTeam.MouseLeave
        Try
            btnNextTeam.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skip image set, as for every Skip button that has hover handlers.
    ''' </summary>
    Private Sub btnSkipEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipEmp.MouseHover
        Try
            btnSkipEmp.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSkipEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipEmp.MouseLeave
        Try
            btnSkipEmp.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Highlights btnSkipTeam, whose click handler closes the form.
    ''' </summary>
    Private Sub btnSkipTeam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipTeam.MouseHover
        Try
            btnSkipTeam.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSkipTeam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipTeam.MouseLeave
        Try
            btnSkipTeam.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Previous image set for btnPrevEmp, even though its click target is tpEmployee.
    ''' </summary>
    Private Sub btnPrevEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevEmp.MouseHover
        Try
            btnPrevEmp.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnPrevEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevEmp.MouseLeave
        Try
            btnPrevEmp.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Next image set for the button that opens tpProduct.
    ''' </summary>
    Private Sub btnNxtProduct_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtProduct.MouseHover
        Try
            btnNxtProduct.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNxtProduct_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtProduct.MouseLeave
        Try
            btnNxtProduct.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skip image set for btnSkipProduct.
    ''' </summary>
    Private Sub btnSkipProduct_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipProduct.MouseHover
        Try
            btnSkipProduct.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSkipProduct_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipProduct.MouseLeave
        Try
            btnSkipProduct.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Previous image set for btnPrevTeam, whose click target varies with lg_Edition.
    ''' </summary>
    Private Sub btnPrevTeam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevTeam.MouseHover
        Try
            btnPrevTeam.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnPrevTeam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevTeam.MouseLeave
        Try
            btnPrevTeam.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Next image set for btnNxtRegion; the image is the same whichever page the click will open.
    ''' </summary>
    Private Sub btnNxtRegion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtRegion.MouseHover
        Try
            btnNxtRegion.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNxtRegion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtRegion.MouseLeave
        Try
            btnNxtRegion.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skip image set for btnSkipRegion.
    ''' </summary>
    Private Sub btnSkipRegion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipRegion.MouseHover
        Try
            btnSkipRegion.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSkipRegion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipRegion.MouseLeave
        Try
            btnSkipRegion.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Previous image set for btnPrevProduct.
    ''' </summary>
    Private Sub btnPrevProduct_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevProduct.MouseHover
        Try
            btnPrevProduct.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnPrevProduct_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevProduct.MouseLeave
        Try
            btnPrevProduct.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Next image set for btnNxtFollwup; the handle name is spelled Follwup and must match the
    ''' control name for Handles to bind.
    ''' </summary>
    Private Sub btnNxtFollwup_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.MouseHover
        Try
            btnNxtFollwup.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNxtFollwup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.MouseLeave
        Try
            btnNxtFollwup.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Skip image set for btnSkipFT, whose click closes the form.
    ''' </summary>
    Private Sub btnSkipFT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipFT.MouseHover
        Try
            btnSkipFT.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the gray skip image, the last of the hover and leave pairs.
    ''' </summary>
    Private Sub btnSkipFT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipFT.MouseLeave
        Try
            btnSkipFT.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
