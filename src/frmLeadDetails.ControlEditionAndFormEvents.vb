' Adapts the lead-details form to the product edition held in lg_Edition and handles the form's
' resize, close and keyboard events. wp_CP_Settings loads attachment settings from the control
' panel into form fields, but only for editions 4, 5 and 7. wp_SetControlEdition hides or moves
' labels, text boxes, menu buttons and follow-up tabs for the current edition, and it reads those
' attachment fields when deciding the attachment tabs for editions 5 and 7. For the attachment
' tabs to follow the control panel, wp_CP_Settings must therefore run before wp_SetControlEdition.
' The KeyDown handler opens the context menu of the selected tab only when that tab's menu button
' is still enabled and visible, so a button hidden by the edition or closure-view rules also
' blocks its keyboard shortcut.
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over lg_Edition. The first Select Case sets field visibility and layout,
    ''' plus the menu buttons governed by pClosureViewDetails. The second Select Case settles the
    ''' visibility of the follow-up tabs. Because the second pass runs last, its tab settings win
    ''' wherever the two passes touch the same tab. An edition value outside 1 to 7 matches neither
    ''' Select Case, so only the final FULink line changes anything.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            ' Each Case hides the fields its edition does not use and then moves the remaining
            ' controls up to fill the gaps. Labels sit at x 22 and their text boxes at x 118. Each
            ' label is set about 3 to 4 pixels lower than its box so the text lines up.
            Select Case lg_Edition
                Case 1, 6 'Standard Edition,  Sales Order Track
                    utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    utcFollowup.VisibleTabs("FUQuotation").Visible = False
                    utcFollowup.Tabs("FULink").Visible = False

                    'Contact
                    Label21.Visible = False
                    lblMobile.Visible = False
                    txtMobile.Visible = False
                    txtMobileNo.Visible = False
                    chkShowNextDetail.Visible = False
                    txtNextFollowupTime.Visible = False
                    lblRegion.Visible = False
                    txtRegion.Visible = False
                    Label17.Visible = False
                    txtNextFollowupRemarks.Visible = False
                    utcFollowup.Tabs("FupContact").Visible = False

                    lblWebsite.Visible = False
                    txtWebsite.Visible = False
                    lblCustType.Visible = False
                    txtCustomerType.Visible = False
                    lblEnqTime.Visible = False
                    txtEnqTime.Visible = False
                    lblPriority.Visible = False
                    txtPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    btnPriority.Visible = False
                    lblLeadStage.Visible = False
                    txtEnqStage.Visible = False
                    btnEnqStage.Visible = False
                    lblEnqRegion.Visible = False
                    txtEnqRegion.Visible = False
                    lblEnqType.Visible = False
                    txtEnqType.Visible = False
                    btnEnquiryType.Visible = False
                    lblTentClosureDate.Visible = False
                    TxtTentClosureDate.Visible = False
                    btnTentClosureDate.Visible = False
                    lblSource.Visible = False
                    txtSource.Visible = False

                    ' With the contact, source and lead fields hidden, e-mail moves up to row
                    ' 228/225 and remarks to row 258/254. Assigned-to goes to row 328/325, leaving
                    ' a 70-pixel gap below the remarks label.
                    Label1.Location = New Point(22, 228)
                    txtEmailId.Location = New Point(118, 225)
                    lblRemarks.Location = New Point(22, 258)
                    txtRemarks.Location = New Point(118, 254)
                    lblAssignedTo.Location = New Point(22, 328)
                    txtAssignedTo.Location = New Point(118, 325)

                    ' Editions 1 and 6 always hide the product menu button and its menu. Only the
                    ' follow-up menu button depends on pClosureViewDetails: when that flag is True
                    ' the button is hidden, otherwise it is shown.
                    btnmnuPro.Visible = False
                    cmsProduct.Visible = False
                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                    Else
                        btnmnuFupDetails.Visible = True
                    End If

                ' Hides the same contact and lead fields as editions 1 and 6, but leaves the
                ' source field visible and shows assigned-to explicitly.
                Case 2 'So n I Q
                    utcFollowup.Tabs("FUAttachment").Visible = False
                    utcFollowup.Tabs("FUAttachments").Visible = False
                    utcFollowup.Tabs("FULink").Visible = False
                    utcFollowup.Tabs("FUQuotation").Visible = False

                    chkShowNextDetail.Visible = False
                    Label21.Visible = False
                    txtMobile.Visible = False
                    txtNextFollowupTime.Visible = False
                    lblRegion.Visible = False
                    txtRegion.Visible = False
                    lblMobile.Visible = False
                    txtMobileNo.Visible = False
                    lblWebsite.Visible = False
                    txtWebsite.Visible = False
                    lblCustType.Visible = False
                    txtCustomerType.Visible = False
                    lblEnqTime.Visible = False
                    txtEnqTime.Visible = False
                    lblPriority.Visible = False
                    txtPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    btnPriority.Visible = False
                    lblLeadStage.Visible = False
                    txtEnqStage.Visible = False
                    btnEnqStage.Visible = False
                    lblEnqRegion.Visible = False
                    txtEnqRegion.Visible = False
                    lblEnqType.Visible = False
                    txtEnqType.Visible = False
                    btnEnquiryType.Visible = False
                    lblTentClosureDate.Visible = False
                    TxtTentClosureDate.Visible = False
                    btnTentClosureDate.Visible = False
                    lblAssignedTo.Visible = True
                    txtAssignedTo.Visible = True

                    utcFollowup.Tabs("FupContact").Visible = False

                    ' Source takes the row at 258/254, so every row below shifts down. Remarks
                    ' moves to 284/283 and assigned-to to 358/355; the 74-pixel gap under remarks
                    ' matches the 70-pixel gap used for editions 1 and 6.
                    Label1.Location = New Point(22, 228)
                    txtEmailId.Location = New Point(118, 225)
                    lblSource.Location = New Point(22, 258)
                    txtSource.Location = New Point(118, 254)
                    lblRemarks.Location = New Point(22, 284)
                    txtRemarks.Location = New Point(118, 283)
                    lblAssignedTo.Location = New Point(22, 358)
                    txtAssignedTo.Location = New Point(118, 355)

                    ' In this edition the product menu button is controlled together with the
                    ' follow-up button: both are hidden in closure view and both are shown
                    ' otherwise.
                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                        btnmnuPro.Visible = False
                    Else
                        btnmnuFupDetails.Visible = True
                        btnmnuPro.Visible = True

                    End If

                ' Uses the same field hiding and layout as edition 2. The quotation tab is left
                ' alone here and is made visible in the second pass, and the quotation menu button
                ' joins the closure-view switch.
                Case 3
                    utcFollowup.Tabs("FUAttachment").Visible = False
                    utcFollowup.Tabs("FUAttachments").Visible = False
                    utcFollowup.Tabs("FULink").Visible = False
                    utcFollowup.Tabs("FupContact").Visible = False

                    chkShowNextDetail.Visible = False
                    Label21.Visible = False
                    txtMobile.Visible = False
                    txtNextFollowupTime.Visible = False
                    lblRegion.Visible = False
                    txtRegion.Visible = False
                    lblMobile.Visible = False
                    txtMobileNo.Visible = False
                    lblWebsite.Visible = False
                    txtWebsite.Visible = False
                    lblCustType.Visible = False
                    txtCustomerType.Visible = False
                    lblEnqTime.Visible = False
                    txtEnqTime.Visible = False
                    lblPriority.Visible = False
                    txtPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    btnPriority.Visible = False
                    lblLeadStage.Visible = False
                    txtEnqStage.Visible = False
                    btnEnqStage.Visible = False
                    lblEnqRegion.Visible = False
                    txtEnqRegion.Visible = False
                    lblEnqType.Visible = False
                    txtEnqType.Visible = False
                    btnEnquiryType.Visible = False
                    lblTentClosureDate.Visible = False
                    TxtTentClosureDate.Visible = False
                    btnTentClosureDate.Visible = False

                    Label1.Location = New Point(22, 228)
                    txtEmailId.Location = New Point(118, 225)
                    lblSource.Location = New Point(22, 258)
                    txtSource.Location = New Point(118, 254)
                    lblRemarks.Location = New Point(22, 284)
                    txtRemarks.Location = New Point(118, 283)
                    lblAssignedTo.Location = New Point(22, 358)
                    txtAssignedTo.Location = New Point(118, 355)

                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                        btnmnuPro.Visible = False
                        btnmnuQuotation.Visible = False
                    Else
                        btnmnuFupDetails.Visible = True
                        btnmnuPro.Visible = True
                        btnmnuQuotation.Visible = True
                    End If

                ' Keeps most lead fields visible. It hides only attended-by, the product-enquiry
                ' list, enquiry type and tentative closure date, and rearranges the rest into two
                ' columns.
                Case 4
                    utcFollowup.Tabs("FUAttachment").Visible = False
                    utcFollowup.Tabs("FUAttachments").Visible = False
                    utcFollowup.VisibleTabs("FUQuotation").Visible = True
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblProEnquiryFor.Visible = False
                    lstProdEnquiry.Visible = False

                    ' Moves the next-follow-up block to the right-hand area: its heading is at x
                    ' 603, its labels near x 602 to 606, and its inputs at x 704. The time box
                    ' sits beside the date at x 825 on the same 240 row.
                    lblNextFollowupDetails.Location = New Point(603, 210)
                    Label9.Location = New Point(602, 240)
                    txtNextFollowupDate.Location = New Point(704, 240)
                    txtNextFollowupTime.Location = New Point(825, 240)
                    Label17.Location = New Point(606, 270)
                    txtNextFollowupRemarks.Location = New Point(704, 268)

                    lblEnqType.Visible = False
                    txtEnqType.Visible = False
                    btnEnquiryType.Visible = False
                    lblTentClosureDate.Visible = False
                    TxtTentClosureDate.Visible = False
                    btnTentClosureDate.Visible = False

                    ' Places the source, priority, stage, referred-by, remarks and assigned-to
                    ' rows in a column with labels at x 487 and boxes at x 624. The first four
                    ' rows are spaced roughly 29 pixels apart (72, 101, 129, 158). The priority
                    ' and stage picker buttons sit at x 889.
                    lblSource.Location = New Point(487, 72)
                    txtSource.Location = New Point(624, 69)
                    lblPriority.Location = New Point(487, 101)
                    txtPriority.Location = New Point(624, 97)
                    btnPriority.Location = New Point(889, 101)
                    lblLeadStage.Location = New Point(487, 129)
                    txtEnqStage.Location = New Point(624, 126)
                    btnEnqStage.Location = New Point(889, 131)
                    lblReferredby.Location = New Point(487, 158)
                    txtReferredBy.Location = New Point(624, 155)
                    lblRemarks.Location = New Point(487, 198)
                    txtRemarks.Location = New Point(624, 184)
                    lblAssignedTo.Location = New Point(487, 260)
                    txtAssignedTo.Location = New Point(624, 256)

                    ' Closure view hides every picker and menu button and moves the
                    ' show-next-detail check box to (825, 24). It then widens the priority and
                    ' stage boxes to 301 pixels: a box at x 624 with width 301 ends at 925, which
                    ' covers the column at x 889 where the hidden picker buttons were.
                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                        btnPriority.Visible = False
                        btnEnqStage.Visible = False
                        btnMnuContacts.Visible = False
                        btnmnuPro.Visible = False
                        btnmnuQuotation.Visible = False
                        chkShowNextDetail.Location = New Point(825, 24)
                        txtPriority.Width = 301
                        txtEnqStage.Width = 301

                    Else
                        btnmnuFupDetails.Visible = True
                        btnPriority.Visible = True
                        btnEnqStage.Visible = True
                        btnMnuContacts.Visible = True
                        btnmnuPro.Visible = True
                        btnmnuQuotation.Visible = True
                    End If

                ' Repeats edition 4's first-pass layout and closure-view handling exactly. It does
                ' not hide the attachment tabs here, because the second pass sets them from the
                ' attachment settings.
                Case 7
                    utcFollowup.VisibleTabs("FUQuotation").Visible = True
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblProEnquiryFor.Visible = False
                    lstProdEnquiry.Visible = False

                    lblNextFollowupDetails.Location = New Point(603, 210)
                    Label9.Location = New Point(602, 240)
                    txtNextFollowupDate.Location = New Point(704, 240)
                    txtNextFollowupTime.Location = New Point(825, 240)
                    Label17.Location = New Point(606, 270)
                    txtNextFollowupRemarks.Location = New Point(704, 268)

                    lblEnqType.Visible = False
                    txtEnqType.Visible = False
                    btnEnquiryType.Visible = False
                    lblTentClosureDate.Visible = False
                    TxtTentClosureDate.Visible = False
                    btnTentClosureDate.Visible = False

                    lblSource.Location = New Point(487, 72)
                    txtSource.Location = New Point(624, 69)
                    lblPriority.Location = New Point(487, 101)
                    txtPriority.Location = New Point(624, 97)
                    btnPriority.Location = New Point(889, 101)
                    lblLeadStage.Location = New Point(487, 129)
                    txtEnqStage.Location = New Point(624, 126)
                    btnEnqStage.Location = New Point(889, 131)
                    lblReferredby.Location = New Point(487, 158)
                    txtReferredBy.Location = New Point(624, 155)
                    lblRemarks.Location = New Point(487, 198)
                    txtRemarks.Location = New Point(624, 184)
                    lblAssignedTo.Location = New Point(487, 260)
                    txtAssignedTo.Location = New Point(624, 256)

                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                        btnPriority.Visible = False
                        btnEnqStage.Visible = False
                        btnMnuContacts.Visible = False
                        btnmnuPro.Visible = False
                        btnmnuQuotation.Visible = False
                        chkShowNextDetail.Location = New Point(825, 24)
                        txtPriority.Width = 301
                        txtEnqStage.Width = 301

                    Else
                        btnmnuFupDetails.Visible = True
                        btnPriority.Visible = True
                        btnEnqStage.Visible = True
                        btnMnuContacts.Visible = True
                        btnmnuPro.Visible = True
                        btnmnuQuotation.Visible = True
                    End If

                ' Leaves the field layout as designed and hides only the product-enquiry list and
                ' its label. Closure view also hides the enquiry-type, tentative-closure-date and
                ' both attachment menu buttons, in addition to the buttons hidden for editions 4
                ' and 7.
                Case 5
                    utcFollowup.VisibleTabs("FULink").Visible = False

                    lblProEnquiryFor.Visible = False
                    lstProdEnquiry.Visible = False
                    If pClosureViewDetails = True Then
                        btnmnuFupDetails.Visible = False
                        btnEnquiryType.Visible = False
                        btnPriority.Visible = False
                        btnEnqStage.Visible = False
                        btnTentClosureDate.Visible = False
                        btnMnuContacts.Visible = False
                        btnmnuPro.Visible = False
                        btnmnuFupAttachment.Visible = False
                        btnmnuCmsAttachemntS.Visible = False
                        btnmnuQuotation.Visible = False
                        chkShowNextDetail.Location = New Point(825, 24)

                        ' Widens the four boxes whose picker buttons were just hidden, using the
                        ' same 301-pixel width as editions 4 and 7.
                        txtEnqType.Width = 301
                        txtPriority.Width = 301
                        txtEnqStage.Width = 301
                        TxtTentClosureDate.Width = 301
                    Else
                        btnmnuFupDetails.Visible = True
                        btnEnquiryType.Visible = True
                        btnPriority.Visible = True
                        btnEnqStage.Visible = True
                        btnTentClosureDate.Visible = True
                        btnMnuContacts.Visible = True
                        btnmnuPro.Visible = True
                        btnmnuFupAttachment.Visible = True
                        btnmnuCmsAttachemntS.Visible = True
                        btnmnuQuotation.Visible = True
                    End If
            End Select
            ' Second pass. It decides tab visibility after the layout pass, so for these editions
            ' the values set here are the ones left in place.
            Select Case lg_Edition
                Case 1, 6 'Standard Edition,  Sales Order Track
                    utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    utcFollowup.VisibleTabs("FUQuotation").Visible = False

                Case 2 'So n I Q
                    utcFollowup.VisibleTabs("FULink").Visible = False
                    utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    utcFollowup.VisibleTabs("FUQuotation").Visible = False

                ' Edition 4 always hides both attachment tabs here, even though wp_CP_Settings
                ' loads the attachment flags for edition 4.
                Case 3, 4
                    utcFollowup.VisibleTabs("FULink").Visible = False
                    utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    utcFollowup.VisibleTabs("FUQuotation").Visible = True

                ' Shows each attachment tab only when its flag from wp_CP_Settings is True. If
                ' wp_CP_Settings has not run, the flags keep whatever values they held before.
                Case 7
                    utcFollowup.VisibleTabs("FULink").Visible = False
                    If wb_EnableAttachment = True Then
                        utcFollowup.VisibleTabs("FUAttachment").Visible = True
                    Else
                        utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    End If
                    If wb_EnableAttachment_S = True Then
                        utcFollowup.VisibleTabs("FUAttachments").Visible = True
                    Else
                        utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    End If

                ' Same flag-driven attachment rules as edition 7. Unlike edition 7, FULink is not
                ' hidden inside this Case; the line after End Select handles it for every edition.
                Case 5
                    If wb_EnableAttachment = True Then
                        utcFollowup.VisibleTabs("FUAttachment").Visible = True
                    Else
                        utcFollowup.VisibleTabs("FUAttachment").Visible = False
                    End If
                    If wb_EnableAttachment_S = True Then
                        utcFollowup.VisibleTabs("FUAttachments").Visible = True
                    Else
                        utcFollowup.VisibleTabs("FUAttachments").Visible = False
                    End If

            End Select
            ' Runs for every edition, including values that matched no Case, so the link tab ends
            ' hidden whenever the method gets this far.
            utcFollowup.VisibleTabs("FULink").Visible = False

        Catch ex As Exception
            ' Any exception raised by a step skips all the remaining steps, including the final
            ' FULink line. The form can then be left partly rearranged, and the user sees only the
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Fires on every change of client size and calls gp_SetFormTitle with "Lead Details" each
    ''' time.
    ''' </summary>
    Private Sub frmLeadDetails_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Lead Details")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Sits outside the Try block, so the arrow cursor comes back even after an error has been
        ' reported.
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub frmLeadDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Clears the shared form reference when the form closes. The close itself is never
            ' cancelled here, because e.Cancel is not set.
            ObjectForm.go_frmLeadDetails = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation and then calls wp_Close. Ctrl with either plus key opens the
    ''' selected tab's context menu.
    ''' </summary>
    Private Sub frmLeadDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim lg_YesNo As Long
        Dim ls_tab As String

        Me.Cursor = Cursors.WaitCursor
        Try

            ' Escape is tested with KeyValue, so it matches whatever modifier keys are held.
            ' Answering No leaves the form open and the key has no other effect.
            If e.KeyValue = Keys.Escape Then
                lg_YesNo = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If lg_YesNo = vbYes Then
                    Call wp_Close()
                End If
            End If
            If e.Control = True Then
                Select Case e.KeyData
                    ' Matches on KeyData, which includes the modifier keys. Ctrl alone with the
                    ' keypad Add key or the main-keyboard plus key qualifies; adding Shift or Alt
                    ' gives a different KeyData, so nothing happens.
                    Case Keys.Control + Keys.Add, Keys.Control + Keys.Oemplus
                        ' If no tab is selected, SelectedTab is Nothing and reading Key raises an
                        ' exception, which the Catch reports. The FULink tab has no branch, so the
                        ' shortcut does nothing there.
                        ls_tab = utcFollowup.SelectedTab.Key
                        If ls_tab = "FUFupDetails" Then
                            ' Requires the button to be both enabled and visible. Buttons hidden
                            ' by wp_SetControlEdition, for example in closure view, therefore also
                            ' disable the shortcut. Each menu opens 10 pixels right of and 15
                            ' pixels below the top-left corner of its button.
                            If btnmnuFupDetails.Enabled = True And btnmnuFupDetails.Visible = True Then
                                ContextMenuFollowupDetail.Show(btnmnuFupDetails, 10, 15)
                            End If
                        ElseIf ls_tab = "FupContact" Then
                            If btnMnuContacts.Enabled = True And btnMnuContacts.Visible = True Then
                                cmsContacts.Show(btnMnuContacts, 10, 15)
                            End If
                        ElseIf ls_tab = "FUProducts" Then
                            If btnmnuPro.Enabled = True And btnmnuPro.Visible = True Then
                                cmsProduct.Show(btnmnuPro, 10, 15)
                            End If
                        ElseIf ls_tab = "FUAttachment" Then
                            If btnmnuFupAttachment.Enabled = True And btnmnuFupAttachment.Visible = True Then
                                ContextMenuAttachment.Show(btnmnuFupAttachment, 10, 15)
                            End If
                        ElseIf ls_tab = "FUAttachments" Then
                            If btnmnuCmsAttachemntS.Enabled = True And btnmnuCmsAttachemntS.Visible = True Then
                                cmsFTP.Show(btnmnuCmsAttachemntS, 10, 15)
                            End If
                        ElseIf ls_tab = "FUQuotation" Then
                            If btnmnuQuotation.Enabled = True And btnmnuQuotation.Visible = True Then
                                cmsQuotation.Show(btnmnuQuotation, 10, 15)
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Loads attachment settings from the control panel into form fields that wp_SetControlEdition
    ''' later reads.
    ''' </summary>
    Private Sub wp_CP_Settings()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only editions 4, 5 and 7 read the settings. For any other edition the four fields
            ' are left exactly as they were.
            If lg_Edition = 5 Or lg_Edition = 7 Or lg_Edition = 4 Then
                ' The attachment path is read from the same Attachment object as the first flag,
                ' while the second flag comes from a separate AttachmentS object.
                wo_cpAttachment = New clsControlPanel.Attachment
                wb_EnableAttachment = wo_cpAttachment.pIsAttachment
                ws_AttachmentPath = wo_cpAttachment.pAttachmentFilePath
                wo_cpAttachmentS = New clsControlPanel.AttachmentS
                wb_EnableAttachment_S = wo_cpAttachmentS.pIsAttachmentS
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
