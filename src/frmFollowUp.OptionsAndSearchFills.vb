' Handles the follow-up form's lead actions, context menus and search-filter lists, and most of
' them key on the selected lead held in wl_enqID. Buttons and menu items that act on a lead first
' check that wl_enqID is non-zero. If it is zero they flag grdEnquiry through ErrFollowUp;
' otherwise they open a modal dialog seeded with that ID and, for the toolbar buttons, copy the
' dialog's result back into the matching text box. Choosing a field in cboSearchCombo first
' enables or disables cboSearchValue, then reloads that single value list from the database with
' nothing selected. Refresh and add-follow-up both reset wl_enqID to 0, so a lead must be picked
' again before the next lead action. Viewing a lead reads the ID from the grid's current row and
' replaces any open shared details window.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When no lead is selected (wl_enqID is 0), the user gets a message box and grdEnquiry gets an
    ''' error marker, and the dialog is not opened. When a lead is selected, the dialog gets the
    ''' lead ID, but nothing is read back from it after it closes.
    ''' </summary>
    Private Sub tsmiChangeTentativeClosureDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiChangeTentativeClosureDate.Click
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead !", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(grdEnquiry, "Please select an Lead!")
                Exit Sub
            End If
            Dim lo_ChangeClosureDate As New frmChangeClosureDate
            lo_ChangeClosureDate.EnquiryID = wl_enqID
            lo_ChangeClosureDate.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Fill and wp_Clear run only after wp_AddFollowupDetail returns. If any of them throws, the
    ''' Catch shows the message and wl_enqID keeps its old value.
    ''' </summary>
    Private Sub tsmiAddFollowUpDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddFollowUpDetails.Click
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead !", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(grdEnquiry, "Please select an Lead!")
                Exit Sub
            End If
            wp_AddFollowupDetail()
            wp_Fill()
            wp_Clear()
            ' The reset comes last, so any lead-guarded action after this is refused until a lead
            ' is chosen again.
            wl_enqID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' wb_IsFTP is set to False before wp_AddAttachFile runs, so that call sees the non-FTP mode.
    ''' The lead is reloaded only when wl_enqID &gt; 0, so with no lead the attachment step still
    ''' runs but nothing is retrieved.
    ''' </summary>
    Private Sub tsmiAddAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddAttachment.Click
        Try
            wb_IsFTP = False
            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cmsFTP menu anchored to the button, 10 px right of and 15 px below the button's
    ''' top-left corner.
    ''' </summary>
    Private Sub btnmnuCmsAttachemntS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuCmsAttachemntS.Click
        cmsFTP.Show(btnmnuCmsAttachemntS, 10, 15)
    End Sub

    ''' <summary>
    ''' Only a right click opens the menu. MouseEventArgs gives the point in grdFTP's own
    ''' coordinates, which is what Show(Control, Point) expects. Any other button just shows the
    ''' wait cursor briefly.
    ''' </summary>
    Private Sub grdFTP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFTP.MouseDown
        Dim ll_Pos As New System.Drawing.Point
        Me.Cursor = Cursors.WaitCursor

        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ll_Pos.X = e.X
                ll_Pos.Y = e.Y

                cmsFTP.Show(grdFTP, ll_Pos)
                ll_Pos = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The selection is reset (wl_enqID = 0, wp_Clear) before the pending follow-up list is
    ''' reloaded, so no old lead ID remains when the new list appears.
    ''' </summary>
    Private Sub wp_Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_enqID = 0
            wp_Clear()
            wp_Fill_PendingFollowup()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' wp_Refresh sets and restores the cursor itself and catches its own errors, so the outer Try
    ''' here only sees exceptions raised outside it. Either way the cursor ends as Arrow.
    ''' </summary>
    Private Sub btnRefreshFUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFUP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Exit Try jumps past the dialog straight to the cursor reset below, so the wait cursor is
    ''' cleared even when no lead is selected.
    ''' </summary>
    Private Sub btnPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriority.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(Me.grdEnquiry, "Please select an Lead")
                Exit Try
            End If
            Dim fPriority As New frmPriority
            fPriority.EnquiryID = wl_enqID
            fPriority.ShowDialog()
            ' PriorityName is copied into txtPriority however the dialog was closed, because no
            ' DialogResult is checked.
            txtPriority.Text = fPriority.PriorityName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same guard-and-dialog steps as btnPriority_Click. Here the stage name from frmLeadStage
    ''' replaces txtEnqStage.Text.
    ''' </summary>
    Private Sub btnEnqStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnqStage.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(Me.grdEnquiry, "Please select an Lead")
                Exit Try
            End If
            Dim fLeadStage As New frmLeadStage
            fLeadStage.EnquiryID = wl_enqID
            fLeadStage.ShowDialog()
            txtEnqStage.Text = fLeadStage.StageName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A value of 0 disables and greys txtSearchValue and empties it, so no old text remains. Any
    ''' other value re-enables the box without clearing it, which keeps whatever was typed.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.cboSearchText.SelectedValue
                Case 0 ' None
                    Me.txtSearchValue.Enabled = False
                    Me.txtSearchValue.BackColor = Color.WhiteSmoke
                    Me.txtSearchValue.Text = ""
                Case Else
                    Me.txtSearchValue.Enabled = True
                    Me.txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' SelectedValue is checked twice. The first check toggles cboSearchValue: 0 disables it and
    ''' clears its selection. The second reloads its list for values 1 to 8, while any other value,
    ''' including 0, leaves the current DataSource bound. Example: choosing 6 enables cboSearchValue
    ''' and calls wp_FillSearch_Priority, which binds the active priority rows with none selected.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.cboSearchCombo.SelectedValue
                Case 0
                    Me.cboSearchValue.Enabled = False
                    Me.cboSearchValue.SelectedIndex = -1
                Case Else
                    Me.cboSearchValue.Enabled = True
            End Select

            Select Case Me.cboSearchCombo.SelectedValue
                Case 1 'Customer Name
                    wp_FillSearch_CustomerName()
                Case 2 'Customer Type
                    wp_FillSearch_CustomerType()
                Case 3 'Office Branch
                    wp_FillSearch_Region()
                Case 4 'Enquiry Type
                    wp_FillSearch_LeadType()
                Case 5 'Source 
                    wp_FillSearch_Source()
                Case 6 'Priority 
                    wp_FillSearch_Priority()
                Case 7 'Stage 
                    wp_FillSearch_LeadStage()
                Case 8 'Assigned To 
                    wp_FillSearch_AssignedTo()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each wp_FillSearch_ loader follows the same steps. It builds a query for active rows ordered
    ''' by name, binds the returned table to cboSearchValue and sets ValueMember and DisplayMember.
    ''' Here only customers whose cusIsActive equals ClsValueParser.BooleanValue(True) are included.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT cusID,cusName FROM Customer " & _
                  "WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "cusID"
            Me.cboSearchValue.DisplayMember = "cusName"
            ' Binding a DataSource normally selects the first row, so -1 clears that and the user
            ' must pick an entry.
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Customer Type choice, search value 2. Its usrcID values become cboSearchValue's
    ''' SelectedValue.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ' Each usrChild list is picked out by usrpID. This loader uses 1; region, source,
            ' priority, lead type and stage use 8, 2, 11, 10 and 12. Only active rows are loaded,
            ' sorted by name.
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                  "WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                  "  ORDER BY usrcName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Office Branch choice, search value 3. The combo's case number and the usrpID
    ''' differ, so each loader carries its own ID.
    ''' </summary>
    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                  "WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                  "  ORDER BY usrcName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Enquiry Type choice, search value 4. Same binding steps as the other usrChild
    ''' loaders.
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                     "WHERE usrpID= " & 10 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Source choice, search value 5.
    ''' </summary>
    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                  "WHERE usrpID= " & 2 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                  "  ORDER BY usrcName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Priority choice, search value 6.
    ''' </summary>
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                  "WHERE usrpID= " & 11 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                  "  ORDER BY usrcName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the Stage choice, search value 7.
    ''' </summary>
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild " & _
                  "WHERE usrpID= " & 12 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                  "  ORDER BY usrcName"

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Assigned To reads from Employee rather than usrChild, so ValueMember is empID. A value read
    ''' from cboSearchValue after this is an employee ID, not a usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT empID,empName from Employee " & _
                "WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " ORDER BY Employee.empName "

            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "empID"
            Me.cboSearchValue.DisplayMember = "empName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the customer text stored in picCustomer.Tag. Any exception is swallowed, so the user
    ''' then sees no message at all.
    ''' </summary>
    Private Sub picCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            MsgBox("This lead is linked to customer" & vbCrLf & (Me.picCustomer.Tag), MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shown fires once, the first time the form is displayed, so the vertical scroll is reset to
    ''' the top only at that point.
    ''' </summary>
    Private Sub frmFollowUp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.VerticalScroll.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same guard-and-dialog steps as btnPriority_Click. frmChangeEnquiryType's TypeName is written
    ''' to txtEnqType after the dialog closes.
    ''' </summary>
    Private Sub btnEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(Me.grdEnquiry, "Please select an Lead")
                Exit Try
            End If
            Dim fLeadType As New frmChangeEnquiryType
            fLeadType.EnquiryID = wl_enqID
            fLeadType.ShowDialog()
            txtEnqType.Text = fLeadType.TypeName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like tsmiChangeTentativeClosureDate_Click, with two differences. After the dialog
    ''' closes, its ClosureDate is written to TxtTentClosureDate, and Exit Try keeps the cursor
    ''' reset on the no-lead path.
    ''' </summary>
    Private Sub btnTentClosureDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTentClosureDate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead !", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(grdEnquiry, "Please select an Lead!")
                Exit Try
            End If
            Dim lo_ChangeClosureDate As New frmChangeClosureDate
            lo_ChangeClosureDate.EnquiryID = wl_enqID
            lo_ChangeClosureDate.ShowDialog()
            TxtTentClosureDate.Text = lo_ChangeClosureDate.ClosureDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' wp_View catches its own exceptions, so this handler mainly adds the wait cursor around the
    ''' view.
    ''' </summary>
    Private Sub tsbView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_View()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Takes the lead ID from the grid's current row (the "Lead No" column) rather than reusing the
    ''' earlier wl_enqID. An empty grid sets it to 0, so the guard below rejects it.
    ''' </summary>
    Private Sub wp_View()
        Try
            If Me.grdEnquiry.RowCount = 0 Then
                wl_enqID = 0
            Else
                ' CInt converts the cell value. A DBNull or non-numeric cell, or a missing current
                ' row, throws, and the Catch below reports it.
                wl_enqID = CInt(Me.grdEnquiry("Lead No", Me.grdEnquiry.CurrentRow.Index).Value)
            End If
            If wl_enqID = 0 Or IsNothing(wl_enqID) Then
                MsgBox("Please select Lead", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrFollowUp.SetError(Me.grdEnquiry, "Please select Lead")
                Exit Sub
            End If
            ' ObjectForm.go_frmLeadDetails holds one shared lead-details window. If none exists, a
            ' new one is built. If one exists, it is closed and replaced so the new window gets
            ' the current wl_enqID. Both branches set the lead ID, the flags, the calling form and
            ' the MDI parent ow_Main before Show, so these values are in place when the form loads
            ' maximized.
            If IsNothing(ObjectForm.go_frmLeadDetails) Then
                ObjectForm.go_frmLeadDetails = New frmLeadDetails
                ObjectForm.go_frmLeadDetails.pEnquiyID = wl_enqID
                ObjectForm.go_frmLeadDetails.pClosureViewDetails = False
                ObjectForm.go_frmLeadDetails.pCallingFrm = Me.CallingFrm
                ObjectForm.go_frmLeadDetails.MdiParent = ow_Main
                ObjectForm.go_frmLeadDetails.WindowState = FormWindowState.Maximized
                ObjectForm.go_frmLeadDetails.Show()
            Else
                ' Closing a non-modal form disposes it, so the reference is cleared and a fresh
                ' instance is built rather than showing the old one again.
                ObjectForm.go_frmLeadDetails.Close()
                ObjectForm.go_frmLeadDetails = Nothing
                ObjectForm.go_frmLeadDetails = New frmLeadDetails
                ObjectForm.go_frmLeadDetails.pEnquiyID = wl_enqID
                ObjectForm.go_frmLeadDetails.pClosureViewDetails = False
                ObjectForm.go_frmLeadDetails.pCallingFrm = Me.CallingFrm
                ObjectForm.go_frmLeadDetails.MdiParent = ow_Main
                ObjectForm.go_frmLeadDetails.WindowState = FormWindowState.Maximized
                ObjectForm.go_frmLeadDetails.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
