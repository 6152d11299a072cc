' Handles the follow-up screen's actions on the selected lead: file attachments, link files,
' follow-up detail records and a change of the lead's type. Most actions need a lead in wl_enqID.
' They hand one of the form's shared DataTables (dt_FollowUpAttachment, dt_FollowupFTP,
' dt_FollowupLink or dt_FollowUpDetail) to a modal child form. After ShowDialog returns, they call
' wp_Retrieve or wp_Fill so the grids show what was saved. Deletions go straight to the database
' through DeleteStatement, using an ID read from the current grid row, and each handler catches
' its own errors and shows them in a message box.
Imports QuotationTracker.clsDataStore
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports System.IO
Imports QuotationTracker.clsApp
Imports Microsoft.Office

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"

#End Region

#Region "Methods"


    ''' <summary>
    ''' Runs the given SQL through FillStatement and binds the result to grdEnquiry, so dt_followup
    ''' is replaced by that table. ClearSelection leaves no lead highlighted after rebinding.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            'Grid DataBind
            dt_followup = FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_followup
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the named stored file from the document store under the Lead module and wl_enqID, so
    ''' wl_enqID must still hold the file's lead when this runs. Failures are shown and swallowed,
    ''' so a caller that already deleted the database row carries on.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Try
            Dim objAttachment As New clsApp.Attachment
            objAttachment.DeleteFile(clsApp.Attachment.eAttachmentModule.Lead, wl_enqID, FileName)
            objAttachment = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when no new attachment row would land on a file already stored for the lead.
    ''' Only rows not marked deleted and with eaID 0 are checked against disk; saved rows and
    ''' deleted rows simply set True.
    ''' </summary>
    Private Function wf_IsFileExists() As Boolean
        Try
            Dim wb_Result As Boolean
            If dt_FollowUpAttachment.Rows.Count > 0 Then
                Dim wr_DtRow As DataRow

                Dim ws_TempAttachmentPath As String

                For Each wr_DtRow In dt_FollowUpAttachment.Rows
                    If wr_DtRow.Item("IsDeleted") = False And wr_DtRow.Item("eaID") = 0 Then
                        ' A new row with a null file name is skipped and leaves wb_Result as the
                        ' previous row set it, or False if no earlier row set it.
                        If IsDBNull(wr_DtRow.Item("eafilename")) = False Then

                            ls_FileFrom = wr_DtRow.Item("eafilename").ToString
                            ' Only the last path segment is kept. For example, eafilename
                            ' C:\Docs\quote.pdf gives quote.pdf, which is looked for in
                            ' ws_AttachmentPath\QT_DMS\Enquiry\42 when wl_enqID is 42.
                            Dim wsArr() As String = Split(ls_FileFrom, "\")
                            Dim actValue As String = wsArr(wsArr.GetUpperBound(0))
                            ws_TempAttachmentPath = ws_AttachmentPath & "\QT_DMS\" & "Enquiry" & "\" & wl_enqID
                            If IO.File.Exists(ws_TempAttachmentPath & "\" & actValue) Then
                                MsgBox("The target file " & actValue & " already exists.", MsgBoxStyle.Critical, "QuotationTracker")
                                wb_Result = False
                                Exit For
                            Else
                                wb_Result = True
                            End If
                        End If
                    ElseIf wr_DtRow.Item("IsDeleted") = True Then
                        wb_Result = True
                    ElseIf wr_DtRow.Item("IsDeleted") = False And wr_DtRow.Item("eaID") > 0 Then
                        wb_Result = True
                    End If
                Next
            Else
                wb_Result = True
            End If
            ' wb_Result is set on every row that matches a branch, and the first clash found
            ' stops the loop with False. If an exception is caught, the function returns
            ' the Boolean default False.
            Return wb_Result
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the toolbar and every SearchBox area, with
    ''' white as each area's second colour.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

            SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "Controls Events"

    ''' <summary>
    ''' Resets wb_IsFTP so wp_AddAttachFile works on the ordinary attachment table rather than the
    ''' FTP one. The reload afterwards is skipped when no lead is selected.
    ''' </summary>
    Private Sub btnAddFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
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
    ''' wb_IsFTP is not reset here, so the dialog opens in whichever mode wb_IsFTP last held.
    ''' </summary>
    Private Sub tsmAddAttachFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddAttachFile.Click
        Cursor = Cursors.WaitCursor
        Try

            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens frmFollowupAttacment modally for wl_enqID. In FTP mode it passes dt_FollowupFTP and
    ''' retitles the dialog only when wb_EnableAttachment_S is set. Otherwise it passes
    ''' dt_FollowUpAttachment only when wb_EnableAttachment is set. When the matching flag is off,
    ''' the dialog still opens but is given no table.
    ''' </summary>
    Private Sub wp_AddAttachFile()
        Try
            If IsNothing(wl_enqID) = True Or wl_enqID = 0 Then
                MsgBox(" Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdEnquiry, "Please select an Lead !")
                Exit Sub
            End If
            Dim frmFollowupAttacment As New frmFollowupAttacment
            frmFollowupAttacment.StaticID = wl_enqID
            frmFollowupAttacment.IsFTP = wb_IsFTP
            If wb_IsFTP = True Then
                If wb_EnableAttachment_S = True Then
                    frmFollowupAttacment.Text = "Followup Attachment(S)"
                    frmFollowupAttacment.dt_FollowUpEnqAttachment = dt_FollowupFTP
                End If
            ElseIf wb_IsFTP = False Then
                If wb_EnableAttachment = True Then
                    frmFollowupAttacment.dt_FollowUpEnqAttachment = dt_FollowUpAttachment
                End If
            End If

            frmFollowupAttacment.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the link dialog and then reloads the lead's data when a lead is selected.
    ''' </summary>
    Private Sub btnAddLinkFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current link and then reloads, because wp_DeleteLinkFile does not remove the row
    ''' from dt_FollowupLink itself.
    ''' </summary>
    Private Sub btnDeleteLinkFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            wp_DeleteLinkFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' With this guard an empty link grid does nothing, so wp_ViewLinkfile's empty-grid message
    ''' does not appear from this path. The two handlers below use the same guard.
    ''' </summary>
    Private Sub bntViewLinkfile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmViewLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmViewLinkFile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub grdFollowupLink_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdFollowupLink.DoubleClick
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmAddLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddLinkFile.Click
        Try
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmDeleteLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeleteLinkFile.Click
        Try
            wp_DeleteLinkFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file behind the current link row with the program Windows associates with it.
    ''' Process.Start uses the path's extension to pick that program.
    ''' </summary>
    Private Sub wp_ViewLinkfile()
        Try
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            If grdFollowupLink.RowCount > 0 Then
                ' Cell index 4 of the current row is read as the full file path, so changing the
                ' grid's column layout changes which value is opened.
                Dim ls_File As String = grdFollowupLink.CurrentRow.Cells(4).Value
                ' A missing file gives an information message instead of an exception from
                ' Process.Start.
                If File.Exists(ls_File) = True Then
                    System.Diagnostics.Process.Start(ls_File)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Information, "QuotationTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmFollowupLink modally for the selected lead and shares dt_FollowupLink with it.
    ''' Callers reload through wp_Retrieve afterwards.
    ''' </summary>
    Private Sub wp_AddLinkfile()
        If IsNothing(wl_enqID) = True Or wl_enqID = 0 Then
            MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
        Else
            Try
                Dim frmfollowuplink As New frmFollowupLink
                frmfollowuplink.StaticID = wl_enqID
                frmfollowuplink.dt_FollowUpEnqLink = dt_FollowupLink
                frmfollowuplink.ShowDialog()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up the link row by the current grid row's elStaticID, which must be dt_FollowupLink's
    ''' primary key for Rows.Find to work.
    ''' </summary>
    Private Sub wp_DeleteLinkFile()
        Try
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Dim wl_StaticID As Long
            wl_StaticID = grdFollowupLink.CurrentRow.Cells("elStaticID").Value

            ' Find returns Nothing when no row matches; indexing it on the next line then throws,
            ' and the Catch reports it.
            Dim wr_Row As DataRow = dt_FollowupLink.Rows.Find(wl_StaticID)

            ' Only rows with elID above 0 are deleted from EnquiryLink and have their stored file
            ' removed. A row with elID 0 is left in the table untouched.
            If wr_Row("elID") > 0 Then
                DeleteStatement("DELETE FROM EnquiryLink WHERE elID = " & wr_Row("elID"))
                wp_DeleteDMS(wr_Row("elfilename").ToString)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Adds a follow-up for the current lead, then decides whether the lead stays in the list.
    ''' </summary>
    Private Sub btnFupAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_AddFollowupDetail()
            'Check for next follow up date
            If gs_nextfupdate > Date.Now And ChkShowAll.CheckState = CheckState.Unchecked Then
                ' Find needs a primary key on dt_followup. If no row matches, wr is Nothing,
                ' IndexOf returns -1 and the delete is skipped.
                Dim wr As DataRow = dt_followup.Rows.Find(wl_enqID)
                Dim index As Long = dt_followup.Rows.IndexOf(wr)
                If index <> -1 Then
                    wr.Delete()
                End If
                wp_Clear()

                wl_enqID = 0
            ElseIf wl_enqID <> 0 Then
                wp_Retrieve()
            End If
            grdEnquiry.DataSource = dt_followup
            grdEnquiry.ClearSelection()
            ' Resetting gs_nextfupdate to now makes the future-date test fail on a later click
            ' unless a new date is set in between.
            gs_nextfupdate = DateTime.Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as the add button, with two differences. The primary key is set to the
    ''' Enquiry No column before Find, and the Else branch reloads even when wl_enqID is 0.
    ''' </summary>
    Private Sub btnFupEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_EditFollowupDetail()
            'Check for next follow up date
            If gs_nextfupdate > Date.Now And ChkShowAll.CheckState = CheckState.Unchecked Then
                ' Setting PrimaryKey throws if that column holds duplicates or nulls, and the
                ' Catch then shows the message.
                dt_followup.PrimaryKey = New DataColumn() {dt_followup.Columns("Enquiry No")}
                Dim wr As DataRow = dt_followup.Rows.Find(wl_enqID)
                Dim index As Long = dt_followup.Rows.IndexOf(wr)
                If index <> -1 Then
                    wr.Delete()
                End If
                wp_Clear()

                wl_enqID = 0
            Else
                wp_Retrieve()
            End If
            grdEnquiry.DataSource = dt_followup
            grdEnquiry.ClearSelection()
            gs_nextfupdate = DateTime.Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current follow-up without the wf_Isvalid check and confirmation that the menu
    ''' item requires.
    ''' </summary>
    Private Sub btnFupDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            wp_DeleteFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmAddFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddFollowupDetail.Click
        Cursor = Cursors.Arrow
        Try
            wp_AddFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmEditFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditFollowupDetail.Click
        Cursor = Cursors.WaitCursor
        Try

            wp_EditFollowupDetail()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The current follow-up is deleted only when wf_Isvalid passes and the user answers Yes.
    ''' </summary>
    Private Sub tsmDeleteFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeleteFollowupDetail.Click
        Cursor = Cursors.WaitCursor
        Try

            If wf_Isvalid() = True Then
                If MessageBox.Show("Do you wish to delete selected Followup ?", "Delete Followup", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    wp_DeleteFollowupDetail()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Re-reads the lead number from the current grdEnquiry row into wl_enqID, replacing whatever
    ''' lead the form held before. CInt throws on a null or non-numeric cell, and the Catch reports
    ''' it.
    ''' </summary>
    Private Sub wp_AddFollowupDetail()
        Try
            If grdEnquiry.RowCount = 0 Then
                wl_enqID = 0
            Else
                wl_enqID = CInt(grdEnquiry.Item("Lead No", grdEnquiry.CurrentRow.Index).Value)
            End If
            If IsNothing(wl_enqID) = True Or wl_enqID = 0 Then
                MsgBox(" Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdEnquiry, "Please select an Lead !")
                Exit Sub
            End If

            ' The child form shares dt_FollowUpDetail and gets the lead's name and date from the
            ' same grid row as the lead number, with SetEditMode False.
            Dim frmFollowup As New frmFollowupDetails()
            frmFollowup.dt_FollowUpDeatil = dt_FollowUpDetail

            frmFollowup.pCallingFrm = CallingFrm


            frmFollowup.pEnquiryID = wl_enqID
            frmFollowup.pName = grdEnquiry.Item("Name", grdEnquiry.CurrentRow.Index).Value
            frmFollowup.pLeadDate = grdEnquiry.Item("Lead Date", grdEnquiry.CurrentRow.Index).Value
            frmFollowup.SetEditMode = False

            frmFollowup.ShowDialog()
            ' RemoveRow is read after the dialog closes. When it converts to True, the lead's row
            ' is taken out through wp_RemoveRow.
            If CBool(frmFollowup.RemoveRow) = True Then
                wp_RemoveRow(wl_enqID)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Edits the follow-up in the current grdFollowUp row, passing its fupID and the current
    ''' wl_enqID. Unlike adding, wl_enqID is not re-read from grdEnquiry, but the window title uses
    ''' grdEnquiry's current row.
    ''' </summary>
    Private Sub wp_EditFollowupDetail()
        Try
            Dim frmFollowup As New frmFollowupDetails()
            'Consider the behavior: If grid is empty show error message

            If grdFollowUp.RowCount = 0 Then
                MsgBox("Please select an Followup to edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdFollowUp, "Please select an Followup to edit")
                ' Brings the follow-up details tab forward, where the error icon has just been set
                ' on grdFollowUp.
                utcFollowup.Tabs("FUFupDetails").Selected = True
                Exit Sub
            End If
            frmFollowup.dt_FollowUpDeatil = dt_FollowUpDetail
            frmFollowup.Text = "Followup Details: " & grdEnquiry.Item("Name", grdEnquiry.CurrentRow.Index).Value
            frmFollowup.SetFollowupID = grdFollowUp.CurrentRow.Cells("fupID").Value
            frmFollowup.pEnquiryID = wl_enqID
            frmFollowup.SetEditMode = True
            frmFollowup.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_DeleteFollowupDetail()
        Try
            'Do you wish to delete followup from the grid
            Dim wr_Row As DataRow
            Dim ll_StaticID As Long
            ' This requires a current row in grdFollowUp and fupID as the primary key of
            ' dt_FollowUpDetail.
            ll_StaticID = grdFollowUp.CurrentRow.Cells("fupID").Value
            wr_Row = dt_FollowUpDetail.Rows.Find(ll_StaticID) ' Find static id in datsource

            ' The database row is deleted before the local row. If DeleteStatement throws, the
            ' local row is kept and no success message appears.
            DeleteStatement("DELETE FROM Followup WHERE fupID = " & wr_Row.Item("fupID"))

            ' Rows.Remove drops the row from the table outright instead of leaving it as a pending
            ' deletion.
            dt_FollowUpDetail.Rows.Remove(wr_Row)
            MsgBox("Followup Deleted", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub ChangeEnquiryTypeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeEnquiryTypeToolStripMenuItem.Click
        If IsNothing(wl_enqID) = True Or wl_enqID = 0 Then
            MsgBox(" Please select an Lead ! ", MsgBoxStyle.Exclamation, "QuotationTracker")
        Else
            Try
                Dim frmchangeenquirytype As New frmChangeEnquiryType
                ' The value in cell index 9 of the current row seeds EnquiryID, with DBNull turned
                ' into 0. The dialog's value is then read back from the same property.
                frmchangeenquirytype.EnquiryID = IIf(IsDBNull(grdEnquiry.CurrentRow.Cells(9).Value), 0, grdEnquiry.CurrentRow.Cells(9).Value)
                frmchangeenquirytype.ShowDialog()
                wl_TypeId = frmchangeenquirytype.EnquiryID
                ' A value of 0 or less skips the update, which includes a 0 seeded from a null
                ' cell and left unchanged by the dialog.
                If wl_TypeId > 0 Then
                    UpdateStatement("UPDATE Enquiry SET enqType_usrcID=" & wl_TypeId & " WHERE Enqid =" & wl_enqID)
                    MsgBox("Lead Saved", MsgBoxStyle.Information, "QuotationTracker")
                    ' wp_Fill reloads the lead grid after the type is saved.
                    wp_Fill()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Adds a follow-up, then always reloads the lead grid and clears the form and wl_enqID,
    ''' whatever the dialog did.
    ''' </summary>
    Private Sub AddFollowupDetailsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddFollowupDetailsToolStripMenuItem.Click
        wp_AddFollowupDetail()
        wp_Fill()
        wp_Clear()
        wl_enqID = 0
    End Sub

    Private Sub AddAttachmentToolStripMenuItem_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AddAttachmentToolStripMenuItem.CheckStateChanged

    End Sub

    ''' <summary>
    ''' Behaves like the add-file button: ordinary, non-FTP attachments for the current lead,
    ''' followed by a reload.
    ''' </summary>
    Private Sub AddAttachmentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddAttachmentToolStripMenuItem.Click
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
    ''' Opens the link dialog and then reloads the current lead when one is selected.
    ''' </summary>
    Private Sub AddLinkToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddLinkToolStripMenuItem.Click
        Try
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

End Class
