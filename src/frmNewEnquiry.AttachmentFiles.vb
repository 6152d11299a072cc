' Holds the enquiry form's helpers for contacts, attachments, linked files and remarks. Deleting a
' contact only flags its row. Adding an attachment first checks the disk quota, then opens a modal
' dialog for either local or FTP storage, chosen by wb_IsFTP. Viewing passes the selected grid
' row's file name to wo_cpAttachment or wo_cpAttachmentS along with wl_enqID. Attachment changes
' and contact deletions call wp_TotalCount afterwards, and only in the Proffesional edition, while
' lg_Edition also sets how long remarks may be.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    '2026.4


#Region "Procedures"

    ''' <summary>
    ''' Has only Try/Finally, so an exception reaches the caller once the Finally step has run, and
    ''' the cursor is not reset in that case. Exit Try on an empty grid still goes through Finally
    ''' and then resets the cursor.
    ''' </summary>
    Private Sub wp_DeleteContacts()
        Me.Cursor = Cursors.WaitCursor
        Dim ll_StaticID As Long
        Try
            If grdLeadContact.RowCount = 0 Then
                MsgBox(" Please Select A Contact To Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrNewEnquiry.SetError(grdLeadContact, "No Contact Details found to Delete")
                Exit Try
            End If

            ' LCDetailStaticID is the key given to Rows.Find, which needs a primary key on
            ' wodt_LeadContactDetail and returns Nothing when no row matches.
            ll_StaticID = grdLeadContact.CurrentRow.Cells("LCDetailStaticID").Value
            ' The row is flagged rather than removed, so it stays in the table with IsDeleted set
            ' to True.
            wodt_LeadContactDetail.Rows.Find(ll_StaticID)("IsDeleted") = True

            If lg_Edition = products.Proffesional Then
                wp_TotalCount()
            End If

        Finally
            ' Runs on every path, including the empty-grid exit, so the contact form reference is
            ' cleared each time.
            ObjectForm.objfrmContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' With UseShellExecute set, ProcessName may be a document that opens in the program linked to
    ''' its type, shown maximized. Any failure is shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim Proc As New Process
            Dim pi As New ProcessStartInfo
            pi.FileName = ProcessName
            pi.UseShellExecute = True
            pi.WindowStyle = ProcessWindowStyle.Maximized
            Proc.StartInfo = pi
            Process.Start(pi)
            Proc.Dispose()
            pi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Each panel of SearchBox gets a gradient from gc_BackColor to white; the form and the tool
    ''' strip get the plain colour.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White

            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_AddAttachFile()
        ' For local storage with attachments enabled, the folder in ws_AttachmentPath must exist
        ' before anything else happens.
        If wb_IsFTP = False Then
            If wb_EnableAttachment = True Then
                Dim ls_TempAttachPath As String = ws_AttachmentPath
                If IO.Directory.Exists(ls_TempAttachPath) = False Then
                    MsgBox("Please select Attachment Path, contact your system administrator", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
                End If
            End If
        End If
        Try
            ' Using disposes the dialog even when a quota check leaves through Exit Sub.
            Using objAttachment As New frmEnqAttachment
            objAttachment.StaticID = 0
            objAttachment.IsFTP = wb_IsFTP
            Dim ls_Msg As String
            Dim ll_DSpaceLbound As Double
            Dim ll_DSpaceQuota As Double

            If wb_IsFTP = True Then
                ' When FTP attachments are disabled, the dialog still opens with only StaticID and
                ' IsFTP set.
                If wb_EnableAttachment_S = True Then
                    ' A quota of zero is taken to mean no limit has been set, and it is checked
                    ' before the 90% bound is computed.
                    If wo_cpAttachmentS.pDiskQuota = 0 Then
                        ls_Msg = "Cannot Attach File." & ControlChars.NewLine _
                                   & "Disk quota limit is not set. " & ControlChars.NewLine _
                                   & "For more details contact your system admin or Galbetia."
                        MsgBox(ls_Msg, MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Sub
                    End If

                    'calculating 90 quota for LAttachmentS
                    ll_DSpaceQuota = (wo_cpAttachmentS.pDiskQuota)
                    ' Example: a quota of 1000 gives a bound of 900. Used space of 901 blocks the
                    ' attachment, while exactly 900 passes, because the test is a strict
                    ' greater-than.
                    ll_DSpaceLbound = ll_DSpaceQuota * 0.9
                    If wo_cpAttachmentS.pDiskUsed > ll_DSpaceLbound Then
                        ls_Msg = "Cannot Attach File." & ControlChars.NewLine _
                                   & "You have reached 90% of allocated disk space." & ControlChars.NewLine _
                                   & "For more details contact your system admin or Galbetia."
                        MsgBox(ls_Msg, MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Sub
                    End If

                    objAttachment.Text = "Lead Attachment(S)"
                    objAttachment.EnquiryFTP = odt_EnqFTP
                    objAttachment.pCpAttachmentS = wo_cpAttachmentS
                End If
            Else 'LAttachment
                If wb_IsFTP = False Then
                    If wb_EnableAttachment = True Then
                        If wo_cpAttachment.pDiskQuota = 0 Then
                            ls_Msg = "Cannot Attach File." & ControlChars.NewLine _
                                       & "Disk quota limit is not set. " & ControlChars.NewLine _
                                       & "For more details contact your system admin or Galbetia."
                            MsgBox(ls_Msg, MsgBoxStyle.Critical, "QuotationTracker")
                            Exit Sub
                        End If
                        ' Same rule as the FTP branch, applied to wo_cpAttachment: zero means
                        ' unset, and the strict test is against 90% of the quota.
                        ll_DSpaceQuota = (wo_cpAttachment.pDiskQuota)
                        ll_DSpaceLbound = ll_DSpaceQuota * 0.9
                        If wo_cpAttachment.pDiskUsed > ll_DSpaceLbound Then
                            ls_Msg = "Cannot Attach File." & ControlChars.NewLine _
                                       & "You have reached 90% of allocated disk space." & ControlChars.NewLine _
                                       & "For more details contact your system admin or Galbetia."
                            MsgBox(ls_Msg, MsgBoxStyle.Critical, "QuotationTracker")
                            Exit Sub
                        End If

                        ' The dialog works on the form's own attachment table and control panel
                        ' object, so rows it adds are seen by the form.
                        objAttachment.EnquiryAttachment = odt_EnqAttachment
                        objAttachment.pCpAttachment = wo_cpAttachment
                    End If
                End If
            End If

            ' ShowDialog blocks until the dialog closes, so the recount below sees whatever the
            ' dialog changed.
            objAttachment.ShowDialog()

            If lg_Edition = products.Proffesional Then
                wp_TotalCount()
            End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    '2026.4
    Private Sub wp_ViewAttFile()
        ' The file name in the current row's eaFileName is viewed through wo_cpAttachment for the
        ' Lead module and this enquiry's wl_enqID.
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrNewEnquiry.SetError(grdAttachment, "Please select file to view")
                Exit Sub
            End If
            Dim ls_FileName As String = grdAttachment.CurrentRow.Cells("eaFileName").Value
            wo_cpAttachment.ViewFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, ls_FileName)
            ' An empty string clears the error marker that an earlier empty-grid attempt may have
            ' set.
            ErrNewEnquiry.SetError(grdAttachment, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_ViewLinkFile()
        Try
            If grdLink.RowCount = 0 Then
                MsgBox("Please select file to view.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            If grdLink.RowCount > 0 Then
                ' elFilePath holds a full path, which is checked for existence before
                ' Process.Start opens it. No error marker is set on this grid.
                Dim ls_FullFileName As String = grdLink.CurrentRow.Cells("elFilePath").Value

                If System.IO.File.Exists(ls_FullFileName) = True Then
                    System.Diagnostics.Process.Start(ls_FullFileName)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "QuotationTracker")
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_ViewFTPFile()
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrNewEnquiry.SetError(grdFTP, "Please select File to View")
                Exit Sub
            End If
            ' Unlike the local attachment view, this ViewFile takes the file name first, then the
            ' module, then the enquiry ID.
            Dim ls_DocName As String = grdFTP.CurrentRow.Cells("efFileName").Value
            wo_cpAttachmentS.ViewFile(ls_DocName, clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
            ErrNewEnquiry.SetError(grdFTP, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Editions not named below leave txtRemarks.MaxLength unchanged.
            Select Case lg_Edition

                Case products.Core
                    txtRemarks.MaxLength = 100
                Case products.CorePlus
                    txtRemarks.MaxLength = 250
                Case products.Nettrac
                    txtRemarks.MaxLength = 250
                Case products.MSME
                    txtRemarks.MaxLength = 250
                Case products.Multimax
                    txtRemarks.MaxLength = 500
                Case products.Proffesional
                    txtRemarks.MaxLength = 1000
            End Select
            ' Shows used/allowed, e.g. 42 characters under Core gives "42/100". Setting MaxLength
            ' does not trim text that is already longer, so the count can go past the limit.
            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
