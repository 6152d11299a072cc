' Backs the team form's row actions: activating and deactivating the selected team, filling the
' report header boxes from system settings, styling and closing the search panel, and counting
' remarks characters. Each click handler sets the wait cursor, calls a worker method and shows any
' error in a message box. The workers share the selected team id in wl_TeamID, where zero means no
' team is chosen, and read the name from txtTeamName. After a database write, the workers update
' chkIsActive and the current grid row's tIsActive cell directly, so the form matches the database
' without a reload.
Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable"
#End Region

    ''' <summary>
    ''' Closing only hides the search panel, so it keeps whatever it held when it is shown again.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Hover and leave work as a pair: hover turns the close caption firebrick and leave puts it
    ''' back to black.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The worker has its own Try, so this outer Catch only sees errors raised outside the worker's
    ''' block.
    ''' </summary>
    Private Sub tsmiTeamActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamActivate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Team_Activate()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Team_Activate()
        Me.Cursor = Cursors.WaitCursor
        Dim stSQL As String
        Dim iAns As Integer
        Try
            stSQL = ""
            ' Zero means no team is selected. The error provider flags the grid, and Exit Try
            ' jumps past the update to the cursor reset.
            If wl_TeamID = 0 Then
                'executes when the user hasn't selected a row
                MsgBox("Please select the Team to Activate.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTeam, "Please select the Team to Activate.")
                Exit Try
            End If
            'show a last warning to user if wants to go ahead with demarcation
            iAns = MessageBox.Show("Do you wish to Activate " & txtTeamName.Text & " Team ?" & vbNewLine _
                                   & vbNewLine & "Click Ok, to Activate or Cancel to Ignore.", "Activate Team: " & txtTeamName.Text, _
                                   MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            ' Only OK writes to the database. Cancel leaves both the table and the form controls
            ' untouched.
            If iAns = DialogResult.OK Then
                'create SQL statement
                stSQL = "UPDATE Team SET " _
                & "tIsActive= " & ClsValueParser.BooleanValue(True) _
                & " WHERE tID=" & wl_TeamID
                'save data
                clsDataStore.Access.UpdateStatement(stSQL)
                chkIsActive.Checked = True 'set the Is Active Checkbox
                ' This assumes the grid's current row is the team held in wl_TeamID, so the cell
                ' change mirrors the update just saved.
                grdTeam.CurrentRow.Cells("tIsActive").Value = True 'set the Is Active cell
                MsgBox("Selected Team is Activated", MsgBoxStyle.Information, "QuotationTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiTeamDeactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamDeactivate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Team_Deactivate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Deactivation adds a usage check before the same confirm-and-update steps used by activation,
    ''' and it writes False in place of True.
    ''' </summary>
    Private Sub wp_Team_Deactivate()
        Me.Cursor = Cursors.WaitCursor
        Dim stSQL As String
        Dim colSQLs As New Collection
        Dim iAns As Integer
        Dim stMessage As String
        Try
            stSQL = ""
            If wl_TeamID = 0 Then
                'executes when the user hasn't selected a row
                MsgBox("Please select the Team to Deactivate.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTeam, "Please select the Team to Deactivate.")
                Exit Try
            End If

            'collect the SQL statements to check if the team is used in the system.
            'The transactions have to close, current handlers have to be made properly operational
            colSQLs.Add("SELECT COUNT(1) FROM Enquiry WHERE tID=" & wl_TeamID & " AND enqStatus_syscID=0 ")
            colSQLs.Add("SELECT COUNT(1) FROM AdhocTeam WHERE tID=" & wl_TeamID)
            colSQLs.Add("SELECT COUNT(1) FROM TeamEmployee WHERE tID=" & wl_TeamID)
            ' Three count queries are collected: open enquiries for the team (enqStatus_syscID=0),
            ' AdhocTeam rows and TeamEmployee rows. The confirm prompt and update run only when
            ' CanDeleteStatements returns True for that collection.
            If clsDataStore.Access.CanDeleteStatements(colSQLs) = True Then
                'show a last warning to user if wants to go ahead with demarcation
                iAns = MessageBox.Show("Do you wish to Deactivate " & txtTeamName.Text & " ?" _
                    & vbNewLine & vbNewLine & "Once team " & txtTeamName.Text & " is deactivated, you would not be able to assign any new leads to " & txtTeamName.Text _
                    & "." & vbNewLine & vbNewLine & "Click Ok, to Deactivate or Cancel to Ignore.", "Deactivate Team: " & txtTeamName.Text, _
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If iAns = DialogResult.OK Then
                    'create SQL statement
                    stSQL = "UPDATE Team SET " _
                    & "tIsActive= " & ClsValueParser.BooleanValue(False) _
                    & " WHERE tID=" & wl_TeamID
                    'save data
                    clsDataStore.Access.UpdateStatement(stSQL)
                    ' The checkbox and grid cell are set only after UpdateStatement returns. If
                    ' the write throws, the form keeps showing the old state.
                    chkIsActive.Checked = False 'set the Is Active Checkbox
                    grdTeam.CurrentRow.Cells("tIsActive").Value = False 'set the Is Active cell
                    MsgBox("Selected Team Deactivated", MsgBoxStyle.Information, "QuotationTracker")
                End If
            Else
                ' The three reasons listed match the three count queries above, in the same order.
                stMessage = ""
                stMessage = "Cannot Deactivate Team " & txtTeamName.Text & "." & vbNewLine & "Due to any of the following reasons." _
                & vbNewLine & "- The team has open leads." _
                & vbNewLine & "- This team is still part of Adhoc Team." _
                & vbNewLine & "- The team has team members assigned to it." _
                & vbNewLine & "Kindly fix the above issues and try again." _
                & vbNewLine & "For more details contact your system admin or Galbetia."
                MsgBox(stMessage, MsgBoxStyle.Exclamation, "QuotationTracker")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCopyFromCp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyFromCp.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Set_ReportTitle_ControlPanel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reads the four text columns of the SystemSettingsChild rows with sspID 11 into the report
    ''' name, address, contact and tax number boxes. Only the first returned row is used. If no row
    ''' comes back, Rows(0) throws and the message box shows the error without changing any box.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_ControlPanel()
        Me.Cursor = Cursors.WaitCursor
        Dim stSQL As String
        Dim dtLocal As New DataTable 'Fill local DataTable for system settings
        Try
            stSQL = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild" _
                & " WHERE sspID = " & 11
            dtLocal = clsDataStore.Access.FillStatement(stSQL)
            ' Each column gets its own DBNull check. For example, if sscText2 is null but the
            ' others hold text, only the address box is cleared and the other three are still
            ' filled.
            If IsDBNull(dtLocal.Rows(0)("sscText1")) Then
                txtReportName.Text = ""
            Else
                txtReportName.Text = dtLocal.Rows(0)("sscText1")
            End If
            If IsDBNull(dtLocal.Rows(0)("sscText2")) Then
                txtReportAddress.Text = ""
            Else
                txtReportAddress.Text = dtLocal.Rows(0)("sscText2")
            End If
            If IsDBNull(dtLocal.Rows(0)("sscText3")) Then
                txtReportContact.Text = ""
            Else
                txtReportContact.Text = dtLocal.Rows(0)("sscText3")
            End If
            If IsDBNull(dtLocal.Rows(0)("sscText4")) Then
                txtReportTaxNo.Text = ""
            Else
                txtReportTaxNo.Text = dtLocal.Rows(0)("sscText4")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub txtRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRemarks.TextChanged
        Try
            ' Shows the used length against the limit. For example, 25 characters with a MaxLength
            ' of 500 displays "25/500". It runs on every text change.
            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
