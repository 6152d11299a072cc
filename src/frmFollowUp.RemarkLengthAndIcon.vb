' Refreshes the follow-up detail when the user moves through the enquiry grid with the arrow keys,
' and sets up the form by edition. Edition 5 allows 1000-character remarks and picks the header
' icon and title from CallingFrm; other editions allow 250 characters and always show the "My"
' header. Both title routines read the shared title fields (employee and team names and IDs), so
' those should hold current values before wp_SetIcon runs. Every routine catches its own
' exceptions and shows them in a message box.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    Private Sub grdEnquiry_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdEnquiry.KeyUp
        Try
            ' An empty grid has no CurrentRow, so reading the lead number would fail.
            If Me.grdEnquiry.RowCount = 0 Then Exit Sub
            ' Only the Up and Down arrows trigger a reload. KeyUp fires after the grid has moved
            ' the current row, so the row read below is the newly selected one.
            If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
                ' CInt throws if the cell is empty or not numeric; the Catch below turns that into
                ' a message.
                wl_enqID = CInt(Me.grdEnquiry.Item("Lead No", Me.grdEnquiry.CurrentRow.Index).Value)
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SetRemarkLength()
        ' The cursor is reset after the Try block, so it is restored even when an exception is
        ' caught.
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Me.txtNextFollowupRemarks.MaxLength = 1000
                Me.txtRemarks.MaxLength = 1000

            Else
                Me.txtNextFollowupRemarks.MaxLength = 250
                Me.txtRemarks.MaxLength = 250
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My FollowUp" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"
                        'If the team id selected is ALL, then show only team name (else part)
                        'If the Team id is specific, then Show team and specific emp name (if exists)
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team FollowUp" & vbNewLine & ws_Title_TeamName & " (" & "All Employees" & ")"
                        End If
                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team FollowUp" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Coordinator"
                        tspIcon.Image = My.Resources.Coordinator2022
                        tspIcon.ToolTipText = "Coordinator"
                        tsptitle.Text = "Coordinator FollowUp" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"
                        'If team id = -1 then show Org - All
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization FollowUp" & vbNewLine & " - ALL - "
                            'If the team id selected is ALL, then show only team name (else part)
                            'If the Team id is specific, then Show team and specific emp name (if exists)
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization FollowUp" & vbNewLine & ws_Title_TeamName & " (" & "All Employees" & ")"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization FollowUp" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else
                ' Non-5 editions ignore CallingFrm and show only the employee name.
                tspIcon.Image = My.Resources.MyMenu2018
                tspIcon.ToolTipText = "My"
                tsptitle.Text = "My Follow Up" & vbNewLine & ws_Title_empName
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
