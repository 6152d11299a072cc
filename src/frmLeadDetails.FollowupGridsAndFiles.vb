' Sets up and drives the follow-up, attachment, link and stored-file grids of the lead details
' form, and the dialogs that add, edit, view and delete their rows. wp_AddTableStyles shapes each
' grid's columns by position, with lg_Edition deciding which optional columns appear, so the grids
' must already have their columns before it runs. Add and edit open frmFollowupDetails or
' frmFollowupAttacment over this form's own data tables, so whatever a dialog changes lands in
' those tables without a reload. Deleting a stored file removes its database record, its file
' through wo_cpAttachmentS and its table row, in that order. In edition 5 each add or delete is
' followed by wp_TotalCount, and wp_Clear empties the fields and the backing tables when the form
' is reset.
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column settings are applied by index, so they depend on the column order of the bound
    ''' tables. If a grid has fewer columns than an index used here, it throws, the catch shows the
    ''' message, and any grids after the failing one keep their default look. Hidden columns stay in
    ''' the grid, so code can still read their cells by name.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            Me.grdAttachment.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            Me.grdFTP.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            Me.grdFollowUp.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)


            With Me.grdFollowUp

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                ' Editions 1 to 3 hide the Time column. Any other edition value, including 0 or
                ' one above 5, shows it at 120 pixels.
                Select Case lg_Edition
                    Case 1, 2, 3
                        .Columns(4).Visible = False
                    Case Else
                        .Columns(4).HeaderText = "Time"
                        .Columns(4).ReadOnly = True
                        .Columns(4).Resizable = DataGridViewTriState.True
                        .Columns(4).Width = 120
                        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                .Columns(5).Visible = False

                ' Added in SP1-V2
                If lg_Edition = 1 Then
                    ' Only edition 1 hides Type. Every other edition value shows it.
                    .Columns(6).Visible = False
                Else
                    .Columns(6).HeaderText = "Type"
                    .Columns(6).ReadOnly = True
                    .Columns(6).Resizable = DataGridViewTriState.True
                    .Columns(6).Width = 120
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                ' ++++

                .Columns(7).HeaderText = "Notes"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 1025
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Next Date"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 200
                ' Added in SP5
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Next Date and Next Time get their header text and style but stay hidden, so
                ' showing them later only needs Visible set to True.
                .Columns(8).Visible = False
                ' +++++

                .Columns(9).HeaderText = "Next Time"
                .Columns(9).ReadOnly = True
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).Width = 200
                ' Added in SP5
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).Visible = False
                ' +++++

                .Columns(10).Visible = False
                .Columns(11).Visible = False
                .Columns(12).Visible = False

                ' Added in LEAD-A5
                .Columns(13).HeaderText = "Followed By"
                .Columns(13).ReadOnly = True
                ' Unlike most columns here, Followed By cannot be resized, and it is hidden below
                ' anyway.
                .Columns(13).Resizable = DataGridViewTriState.False
                .Columns(13).Width = 200
                ' Added in SP5
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(13).Visible = False
                ' +++++

                ' Added in SP2-V2
                .Columns(14).HeaderText = "Followup History"
                ' Followup History is left visible in every edition.
                .Columns(14).ReadOnly = True
                .Columns(14).Resizable = DataGridViewTriState.False
                .Columns(14).Width = 200
                ' Added in SP5
                .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(15).Visible = False

            End With

            With Me.grdAttachment
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Date"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "File Name"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 310
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False


                ' Added in SPF1- V1
                If lg_Edition = 5 Then
                    ' Document Type shows only in edition 5. The same rule is repeated for grdFTP
                    ' below, so the two grids keep matching layouts.
                    .Columns(5).HeaderText = "Document Type"
                    .Columns(5).ReadOnly = True
                    .Columns(5).Resizable = DataGridViewTriState.True
                    .Columns(5).Width = 210
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(5).Visible = False
                End If
                ' +++++

                .Columns(6).HeaderText = "Notes"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 750
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False
                .Columns(8).Visible = False
            End With

            ' The link grid has no edition check, and it keeps a fixed layout with File Path and
            ' File Name in separate columns.
            With Me.grdFollowupLink

                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 120
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "File Path"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 220
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "File Name"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 180
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).Visible = False


                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 200
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False

            End With

            ' Added SP2-V1
            With Me.grdFTP
                ' grdFTP mirrors grdAttachment column for column, with the same indexes, headers
                ' and widths.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Date"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "File Name"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 310
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False

                ' Added in SPF1- V1
                If lg_Edition = 5 Then
                    .Columns(5).HeaderText = "Document Type"
                    .Columns(5).ReadOnly = True
                    .Columns(5).Resizable = DataGridViewTriState.True
                    .Columns(5).Width = 210
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(5).Visible = False
                End If
                ' +++++

                .Columns(6).HeaderText = "Notes"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 750
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False
                .Columns(8).Visible = False

                End With
            ' ++++

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets every input field and empties the six backing tables so the form can show another
    ''' lead. The tables are cleared in place rather than replaced, so the same table objects stay
    ''' shared with the code and dialogs that use them.
    ''' </summary>
    Private Sub wp_Clear()
        Try
            Me.txtAddress.Text = ""
            Me.txtAttendedBy.Text = ""

            Me.txtEmailId.Text = ""
            Me.txtEnqContact.Text = ""
            Me.txtEnqEmailid.Text = ""
            Me.txtEnqName.Text = ""
            Me.txtEnqTeleNo.Text = ""
            Me.txtEnquiryNo.Text = ""
            Me.txtMobileNo.Text = ""
            Me.txtName.Text = ""
            Me.txtReferredBy.Text = ""
            Me.txtRemarks.Text = ""
            Me.txtTelNo.Text = ""
            Me.txtWebsite.Text = ""
            Me.txtEnqDate.Text = ""
            Me.txtEnqTime.Text = ""
            ' Assigning the number 0 turns into the text "0", so the amount resets to zero rather
            ' than blank.
            Me.txtAmount.Text = 0
            Me.txtNextFollowupDate.Text = ""
            Me.txtNextFollowupRemarks.Text = ""
            Me.txtNextFollowupTime.Text = ""
            Me.txtCustomerType.Text = ""
            Me.txtSource.Text = ""
            Me.txtPriority.Text = ""
            Me.txtMobile.Text = ""
            Me.txtContactPerson.Text = ""
            Me.txtRegion.Text = ""

            Me.txtEnqStage.Text = ""
            Me.txtEnqRegion.Text = ""
            Me.picCustomer.Visible = False
            ' The tag is reset along with hiding the picture, so the previous lead's value is not
            ' kept on the control.
            Me.picCustomer.Tag = ""

            ' An empty message clears any error icon left on these grids, such as the one set by
            ' wp_EditFollowupDetail.
            Me.ErrFollowUp.SetError(grdFollowUp, "")
            Me.ErrFollowUp.SetError(grdQuotation, "")
            Me.lstProdEnquiry.DataSource = Nothing

            wodt_FollowUpDetail.Clear()
            wodt_FollowUpAttachment.Clear()
            wodt_FollowupLink.Clear()
            wodt_ProductDetail.Clear()
            wodt_FollowupFTP.Clear()
            wodt_Quotation.Clear()
            ' Added SP2-2
            Me.txtEnqType.Text = ""
            Me.TxtTentClosureDate.Text = ""
            Me.txtAssignedTo.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewFile.Click
        Try
            ' The row check is done here, so the empty-grid message inside wp_ViewFTP_File is not
            ' reached from this menu item.
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddFile.Click
        Try
            ' The flag is set before wp_AddAttachFile reads it and is left set afterwards, so any
            ' other caller must set it itself before calling.
            wb_IsFTP = True
            wp_AddAttachFile()
            ' Added SP2-V2
            If lg_Edition = 5 Then
                ' Only edition 5 refreshes the counts, and this runs after the modal dialog has
                ' closed.
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attachment dialog for the current lead after checking the disk quota of the chosen
    ''' store. wb_IsFTP picks the store: True uses wo_cpAttachmentS with wodt_FollowupFTP, and False
    ''' uses wo_cpAttachment with wodt_FollowUpAttachment. When the chosen store's enable flag is
    ''' off, the quota checks and the table handoff are skipped, but the dialog still opens.
    ''' </summary>
    Private Sub wp_AddAttachFile()
        Dim ls As String
        Dim AddAttFrm As frmFollowupAttacment
        Dim ll_QuotaLimit As Double
        Try
            ' Added in SPF1- V1
            AddAttFrm = New frmFollowupAttacment
            AddAttFrm.pEnquiryID = wl_enqID
            AddAttFrm.IsFTP = wb_IsFTP
            If wb_IsFTP Then
                ' SP2-V1
                If wb_EnableAttachment_S Then
                    ' A quota of zero means no limit was set, and it is refused rather than
                    ' treated as unlimited.
                    If wo_cpAttachmentS.pDiskQuota = 0 Then
                        ls = "Cannot Attach File." & vbCrLf & "Disk quota limit is not set. " & vbCrLf & "For more details contact your system admin or Galbetia."
                        MsgBox(ls, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                        Exit Sub
                    End If

                    ll_QuotaLimit = wo_cpAttachmentS.pDiskQuota
                    ' Adding is blocked once usage passes 90% of the quota. With a quota of 1000
                    ' the limit is 900, so 900 used still allows a file but 901 does not. The
                    ' check uses the space used before the new file, so the new file itself can
                    ' take usage past 90%.
                    ll_QuotaLimit = ll_QuotaLimit * 0.9
                    If wo_cpAttachmentS.pDiskUsed > ll_QuotaLimit Then
                        ls = "Cannot Attach File." & vbCrLf & "You have reached 90% of allocated disk space." & vbCrLf & "For more details contact your system admin or Galbetia."
                        MsgBox(ls, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                        Exit Sub
                    End If
                    AddAttFrm.Text = "Followup Attachment(S)"
                    ' The dialog gets this form's table object itself, so rows it adds land in
                    ' wodt_FollowupFTP directly.
                    AddAttFrm.dt_FollowUpEnqAttachment = wodt_FollowupFTP
                    AddAttFrm.pCpAttachmentS = wo_cpAttachmentS
                End If
                ' +++++
            Else
                If wb_IsFTP = False Then
                    If wb_EnableAttachment Then
                        Dim lcur_QuotaLimit As Double
                        ' A quota of zero is refused outright here, as in the stored-file branch.
                        If wo_cpAttachment.pDiskQuota = 0 Then
                            ls = "Cannot Attach File." & vbCrLf & "Disk quota limit is not set. " & vbCrLf & "For more details contact your system admin or Galbetia."
                            MsgBox(ls, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                            Exit Sub
                        End If
                        lcur_QuotaLimit = wo_cpAttachment.pDiskQuota
                        lcur_QuotaLimit = lcur_QuotaLimit * 0.9
                        If wo_cpAttachment.pDiskUsed > lcur_QuotaLimit Then
                            ls = "Cannot Attach File." & vbCrLf & "You have reached 90% of allocated disk space." & vbCrLf & "For more details contact your system admin or Galbetia."
                            MsgBox(ls, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                            Exit Sub
                        End If
                        ' The attachment table is handed over the same way, so new rows land in
                        ' wodt_FollowUpAttachment directly.
                        AddAttFrm.dt_FollowUpEnqAttachment = wodt_FollowUpAttachment
                        AddAttFrm.pCpAttachment = wo_cpAttachment
                    End If
                End If
            End If

            ' The dialog is modal, so the code after it runs only once it closes. That is why
            ' callers can refresh counts right after this call returns.
            AddAttFrm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeleteFile.Click
        Try
            ' The recount runs in edition 5 even when the delete stopped early on an empty grid or
            ' an error, since wp_DeleteFTP_File handles its own errors.
            wp_DeleteFTP_File()
            ' Added SP2-V2
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmAddFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddFollowupDetail.Click
        ' The cursor stays the arrow both before and after, unlike the edit handler, which shows
        ' the wait cursor while its dialog is open.
        Me.Cursor = Cursors.Arrow
        Try
            wp_AddFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_ViewFTP_File()
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' The file is looked up by the stored name in the current row together with the lead
            ' module and the lead ID, so the lookup is scoped to this lead.
            wo_cpAttachmentS.ViewFile(grdFTP.CurrentRow.Cells("efFileName").Value, clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Deletes the selected stored file in three steps: the EnquiryFTP record by efID, then the
    ''' file through wo_cpAttachmentS, then the row in wodt_FollowupFTP. If a later step throws, the
    ''' earlier ones stay done; for example, the record can be gone while the file and the table row
    ''' remain.
    ''' </summary>
    Private Sub wp_DeleteFTP_File()
        Try
            Dim ll_enqid As Long
            Dim lr_row As DataRow
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select a record To Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ll_enqid = grdFTP.CurrentRow.Cells("efID").Value
            ' Rows.Find looks up by primary key, so wodt_FollowupFTP needs efID as its key for
            ' this to return the row.
            lr_row = wodt_FollowupFTP.Rows.Find(ll_enqid)
            ' CLng keeps the value numeric inside the SQL text.
            clsDataStore.Access.DeleteStatement("DELETE FROM EnquiryFTP WHERE efID = " & CLng(lr_row.Item("efID")))
            wo_cpAttachmentS.DeleteFile(lr_row.Item("effilename"), clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)

            ' Remove detaches the row instead of marking it Deleted. The database record is
            ' already gone, so no later update should try to delete it again.
            wodt_FollowupFTP.Rows.Remove(lr_row)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmFollowupDetails in add mode over this form's follow-up table, then reacts to what
    ''' the dialog reports. When the dialog sets RemoveRow, the lead's row is dropped from
    ''' ObjectForm.dt_followup through wp_RemoveRow.
    ''' </summary>
    Private Sub wp_AddFollowupDetail()
        Dim lo_fod As frmFollowupDetails = Nothing
        Try
            lo_fod = New frmFollowupDetails
            lo_fod.dt_FollowUpDeatil = Me.wodt_FollowUpDetail
            lo_fod.pCallingFrm = Me.pCallingFrm
            lo_fod.pEnquiryID = wl_enqID
            ' The lead date is passed as the text box shows it, without parsing.
            lo_fod.pLeadDate = Me.txtEnqDate.Text
            lo_fod.pName = lblTitleName.Text
            lo_fod.SetEditMode = False
            lo_fod.ShowDialog()
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

            If lo_fod.RemoveRow = True Then
                wp_RemoveRow(wl_enqID)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            ' A form shown with ShowDialog is not disposed when it closes, so Finally releases it
            ' on every path, including errors.
            If lo_fod IsNot Nothing Then lo_fod.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the lead's row from ObjectForm.dt_followup by ID. When Find returns no row, IndexOf
    ''' gives -1 and nothing is deleted. A found row is only marked Deleted, or it is dropped at
    ''' once if it was added and never accepted.
    ''' </summary>
    Public Sub wp_RemoveRow(ByVal enqID As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim dr_Lead As DataRow
        Dim ll_pos As Long
        ' The lookup uses the lead ID it is given, and needs a primary key on
        ' ObjectForm.dt_followup.
        dr_Lead = ObjectForm.dt_followup.Rows.Find(enqID)
        ll_pos = ObjectForm.dt_followup.Rows.IndexOf(dr_Lead)
        If ll_pos <> -1 Then dr_Lead.Delete()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmEditFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditFollowupDetail.Click
        ' The wait cursor covers the whole time the modal dialog is open. It goes back to the
        ' arrow after the dialog closes, error or not.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_EditFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_EditFollowupDetail()
        Dim lo_fod As frmFollowupDetails = Nothing
        Try
            ' The dialog is created before the empty-grid check, and Finally disposes it on that
            ' early exit too.
            lo_fod = New frmFollowupDetails
            If grdFollowUp.RowCount = 0 Then
                MsgBox("Please select an Followup to edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' The error icon on the grid and the tab switch point the user to where a row must
                ' be picked. wp_Clear removes the icon.
                ErrFollowUp.SetError(grdFollowUp, "Please select an Followup to edit")
                utcFollowup.Tabs("FUFupDetails").Selected = True
                Exit Sub
            End If

            ' The dialog is told which follow-up to edit by the fupID of the current row, and it
            ' works on the same shared table as the add path. Unlike add, no count refresh or
            ' RemoveRow check follows.
            lo_fod.SetFollowupID = grdFollowUp.CurrentRow.Cells("fupID").Value
            lo_fod.dt_FollowUpDeatil = Me.wodt_FollowUpDetail
            lo_fod.pCallingFrm = Me.pCallingFrm
            lo_fod.pEnquiryID = wl_enqID
            lo_fod.pLeadDate = Me.txtEnqDate.Text
            lo_fod.pName = lblTitleName.Text
            lo_fod.SetEditMode = True
            lo_fod.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            If lo_fod IsNot Nothing Then lo_fod.Dispose()
        End Try
    End Sub

End Class
