' Lays out the follow-up form for the edition number held in lg_Edition, showing or hiding tabs,
' context-menu items, labels and input fields and moving the remaining controls to fixed pixel
' positions. The work runs in two Select Case passes over the same value. The first pass does the
' layout and sizes the collapsible search panel. The second pass then sets the attachment,
' quotation and link tabs and their menu items, so where both passes touch the same control the
' second pass wins. The link tab is hidden at the end for every edition, and any exception is
' reported in a message box that stops the remaining steps.
Imports SpinsoKey
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Takes no arguments and only reads form state (lg_Edition, CallingFrm, wb_EnableAttachment,
    ''' wb_EnableAttachment_S). A value that matches no case, such as 0 or 8, leaves the designer
    ''' layout unchanged except for hiding the FULink tab at the end.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        ' Set and read only in the edition 5 branch, where it holds the financial-year flag after
        ' the helper object is released.
        Dim blnEnable As Boolean
        ' Created, queried and released within the edition 5 branch only.
        Dim objFinancialYear As clsApp.DatePeriod.FinancialYear
        Try
            ' First pass: layout only. The tab and menu settings made here can be overridden by
            ' the second Select Case below.
            Select Case lg_Edition
                ' Editions 1 and 6 share one layout in both passes; nothing in this method tells
                ' them apart.
                Case 1, 6
                    'WEB LEADS
                    With Me.utcFollowup
                        ' Looked up through VisibleTabs, which lists only tabs that are currently
                        ' shown, so this line expects the tab to still be visible when the method
                        ' runs. The other editions use Tabs, which lists every tab whatever its
                        ' state.
                        .VisibleTabs("FUAttachment").Visible = False
                        .VisibleTabs("FUAttachments").Visible = False
                        .VisibleTabs("FUQuotation").Visible = False
                        .Tabs("FULink").Visible = False
                    End With

                    With Me.contextFollowupMenu
                        .Items("ChangeEnquiryTypeToolStripMenuItem").Visible = False
                        .Items("ChangeClosureTypeToolStripMenuItem").Visible = False
                    End With

                    'Contact
                    Me.Label21.Visible = False
                    ' Mobile-number and next-follow-up controls are hidden so the positions
                    ' assigned below stay clear of them.
                    Me.lblMobile.Visible = False
                    Me.txtMobile.Visible = False
                    Me.txtMobileNo.Visible = False
                    Me.chkShowNextDetail.Visible = False

                    ' Removing the grid's ContextMenuStrip means right-clicking the enquiry grid
                    ' opens no menu in editions 1 and 6.
                    Me.grdEnquiry.ContextMenuStrip = Nothing
                    Me.txtNextFollowupTime.Visible = False
                    Me.tsdbOptions.Visible = False

                    Me.lblRegion.Location = New Point(17, 112)
                    Me.txtRegion.Location = New Point(118, 110)

                    Me.lblEmailId.Location = New Point(602, 116)
                    Me.txtEnqEmailid.Location = New Point(704, 115)

                    Me.lblProEnquiryFor.Location = New Point(602, 148)
                    Me.lstProdEnquiry.Location = New Point(704, 144)

                    Me.Label17.Location = New Point(166, 27)
                    Me.txtNextFollowupRemarks.Location = New Point(230, 24)

                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False
                    Me.Label12.Visible = False
                    Me.txtSEnquiryNo.Visible = False

                    ' The follow-up grid is 558 by 325 in editions 1, 2, 3 and 6, and 558 by 304
                    ' in editions 4, 5 and 7.
                    Me.grdFollowUp.Size = New Size(558, 325)
                    ' Moves the next-follow-up block up to y 255 to 285, with the date box
                    ' narrowed to 135 pixels. Each label sits two or three pixels below its box's
                    ' top edge, for example label y 285 against box y 282.
                    Me.lblNextFollowupDetails.Location = New Point(603, 255)
                    Me.Label9.Location = New Point(601, 285)
                    Me.txtNextFollowupDate.Location = New Point(704, 282)
                    Me.txtNextFollowupDate.Width = 135

                    Me.Label17.Visible = False
                    Me.txtNextFollowupRemarks.Visible = False

                    'SEARCH
                    Me.lblSearchCombo.Visible = False
                    ' In these editions the search panel keeps only the name filter (Label16 and
                    ' txtSName) and the Search, Show All and Close buttons. The combo and text
                    ' search rows are hidden.
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblSearchText.Visible = False
                    Me.cboSearchText.Visible = False
                    Me.txtSearchValue.Visible = False
                    Me.chkPendingFup.Visible = False

                    ' Name filter on the first row at y 8 to 11, with the buttons on a second row
                    ' at y 46. The close button's x of 298 keeps it inside the 350-pixel panel
                    ' width set below.
                    Me.Label16.Location = New Point(20, 11)
                    Me.txtSName.Location = New Point(88, 8)
                    Me.txtSName.Size = New Size(192, 23)

                    Me.btnSerach.Location = New Point(205, 46)
                    Me.btnShowAll.Location = New Point(19, 46)
                    Me.btnSearchClose.Location = New Point(298, 5)

                    ' The height is assigned while Expanded is True, so it applies to the panel's
                    ' open state rather than to its collapsed header. Collapsing it again
                    ' afterwards means the form opens with the search panel closed.
                    Me.SearchBox.Width = 350
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 120
                    Me.SearchBox.Expanded = False

                    ' The contact tab is hidden through Tabs, so this works whatever the tab's
                    ' current state.
                    Me.utcFollowup.Tabs("FupContact").Visible = False

                    Me.lblWebsite.Visible = False
                    Me.txtWebsite.Visible = False

                    Me.lblCustType.Visible = False
                    Me.txtCustomerType.Visible = False

                    Me.lblEnqTime.Visible = False
                    Me.txtEnqTime.Visible = False

                    Me.lblPriority.Visible = False
                    Me.txtPriority.Visible = False

                    Me.lblReferredby.Visible = False
                    Me.txtReferredBy.Visible = False

                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False

                    Me.Label12.Visible = False
                    Me.txtSEnquiryNo.Visible = False
                    Me.btnPriority.Visible = False
                    Me.lblLeadStage.Visible = False
                    Me.txtEnqStage.Visible = False
                    Me.btnEnqStage.Visible = False
                    Me.lblEnqRegion.Visible = False
                    Me.txtEnqRegion.Visible = False

                    ' Email, remarks and assigned-to fields are stacked in the left column, with
                    ' labels at x 7 and boxes at x 103. The remarks box starts at y 232 and
                    ' assigned-to at y 303.
                    Me.Label1.Location = New Point(7, 206)
                    Me.txtEmailId.Location = New Point(103, 203)

                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.btnEnquiryType.Visible = False

                    Me.lblTentClosureDate.Visible = False
                    Me.TxtTentClosureDate.Visible = False
                    Me.btnTentClosureDate.Visible = False

                    Me.lblSource.Visible = False
                    Me.txtSource.Visible = False

                    Me.lblRemarks.Location = New Point(7, 236)
                    Me.txtRemarks.Location = New Point(103, 232)
                    Me.lblAssignedTo.Location = New Point(7, 307)
                    Me.txtAssignedTo.Location = New Point(103, 303)
                    Me.btnDateQ.Visible = False

                    ' Editions 1 to 4, 6 and 7 all move the filter button to (295, 81). Edition 5
                    ' leaves it where the designer placed it.
                    Me.btnFilter.Location = New Point(295, 81)

                ' Edition 2 hides the four tabs through Tabs, so unlike editions 1 and 6 these
                ' lines do not depend on the tabs being visible beforehand.
                Case 2
                    With Me.utcFollowup
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FULink").Visible = False
                        .Tabs("FUQuotation").Visible = False
                    End With

                    ' Unlike editions 1 and 6, the add-link menu item is hidden here as well.
                    With Me.contextFollowupMenu
                        .Items("ChangeEnquiryTypeToolStripMenuItem").Visible = False
                        .Items("ChangeClosureTypeToolStripMenuItem").Visible = False
                        .Items("AddLinkToolStripMenuItem").Visible = False
                    End With

                    'Contact
                    Me.chkShowNextDetail.Visible = False
                    Me.Label21.Visible = False
                    Me.txtMobile.Visible = False
                    Me.txtNextFollowupTime.Visible = False
                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False

                    Me.tsdbOptions.Visible = False

                    Me.lblMobile.Visible = False
                    Me.txtMobileNo.Visible = False

                    Me.lblWebsite.Visible = False
                    Me.txtWebsite.Visible = False

                    Me.lblCustType.Visible = False
                    Me.txtCustomerType.Visible = False

                    Me.lblEnqTime.Visible = False
                    Me.txtEnqTime.Visible = False

                    Me.lblPriority.Visible = False
                    Me.txtPriority.Visible = False

                    Me.lblReferredby.Visible = False
                    Me.txtReferredBy.Visible = False

                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False

                    Me.Label12.Visible = False
                    Me.txtSEnquiryNo.Visible = False
                    Me.btnPriority.Visible = False
                    Me.lblLeadStage.Visible = False
                    Me.txtEnqStage.Visible = False
                    Me.btnEnqStage.Visible = False
                    Me.lblEnqRegion.Visible = False
                    Me.txtEnqRegion.Visible = False

                    ' These two controls are positioned again further down at (605, 293) and (704,
                    ' 291), and that later assignment is the one that takes effect.
                    Me.Label17.Location = New Point(170, 27)
                    Me.txtNextFollowupRemarks.Location = New Point(235, 24)

                    Me.lblEmailId.Location = New Point(605, 116)
                    Me.txtEnqEmailid.Location = New Point(704, 114)

                    Me.lblProEnquiryFor.Location = New Point(605, 145)
                    Me.lstProdEnquiry.Location = New Point(704, 142)

                    Me.Label1.Location = New Point(7, 204)
                    Me.txtEmailId.Location = New Point(103, 203)

                    ' The remarks label and box are moved again below to (7, 260) and (103, 259);
                    ' the later position is the final one.
                    Me.lblRemarks.Location = New Point(336, 77)
                    Me.txtRemarks.Location = New Point(411, 74)

                    ' Label12 and txtSEnquiryNo were hidden just above, so this position only
                    ' matters if other code shows them again.
                    Me.Label12.Location = New Point(17, 12)
                    Me.txtSEnquiryNo.Location = New Point(118, 8)

                    Me.grdFollowUp.Size = New Size(558, 325)

                    ' The next-follow-up block runs down the right column at x 601 to 605 for
                    ' labels and x 704 for boxes, with rows at y 235, 265 and 293.
                    Me.lblNextFollowupDetails.Location = New Point(605, 235)
                    Me.Label9.Location = New Point(601, 265)
                    Me.txtNextFollowupDate.Location = New Point(704, 262)
                    Me.txtNextFollowupDate.Width = 135

                    Me.Label17.Location = New Point(605, 293)
                    Me.txtNextFollowupRemarks.Location = New Point(704, 291)

                    ' Source and remarks share the left column at width 301. The remarks box is 92
                    ' pixels tall, so it runs from y 259 down to y 351.
                    Me.lblSource.Location = New Point(7, 232)
                    Me.txtSource.Location = New Point(103, 231)
                    Me.txtSource.Width = 301
                    Me.lblRemarks.Location = New Point(7, 260)
                    Me.txtRemarks.Location = New Point(103, 259)
                    Me.txtRemarks.Size = New Size(301, 92)

                    ' Places the product-details label and grid at the top-left of their
                    ' container, with the grid 23 pixels below the label.
                    Me.Label19.Location = New Point(13, 9)
                    Me.grdProductDetails.Location = New Point(13, 32)

                    'SEARCH
                    Me.lblSearchText.Location = New Point(17, 38)
                    Me.cboSearchText.Location = New Point(99, 36)
                    Me.txtSearchValue.Location = New Point(240, 36)

                    Me.lblSearchCombo.Location = New Point(17, 66)
                    Me.cboSearchCombo.Location = New Point(99, 63)
                    Me.cboSearchValue.Location = New Point(240, 63)

                    Me.Label16.Location = New Point(17, 10)
                    Me.txtSName.Location = New Point(99, 9)

                    ' Enquiry type, tentative closure date, assigned-to and the pending-follow-up
                    ' checkbox are hidden, leaving the fields positioned above.
                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.btnEnquiryType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.TxtTentClosureDate.Visible = False
                    Me.btnTentClosureDate.Visible = False
                    Me.lblAssignedTo.Visible = False
                    Me.txtAssignedTo.Visible = False
                    Me.chkPendingFup.Visible = False

                    ' The buttons go on a row at y 110 below the three search rows. The panel
                    ' height of 185 is set with the same expand, resize and collapse sequence as
                    ' editions 1 and 6.
                    Me.btnSerach.Location = New Point(328, 110)
                    Me.btnShowAll.Location = New Point(20, 110)
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 185
                    Me.SearchBox.Expanded = False

                    Me.utcFollowup.Tabs("FupContact").Visible = False

                    Me.btnDateQ.Visible = False

                    Me.btnFilter.Location = New Point(295, 81)

                ' The first pass for edition 3 matches edition 2 except for the search panel,
                ' whose rows move down to y 23, 52 to 56 and 82 to 86. The buttons move to y 130
                ' and the panel height to 210.
                Case 3
                    'HRM
                    With Me.utcFollowup
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FULink").Visible = False
                        ' Hidden here, but the second pass sets it visible again, so edition 3
                        ' ends with the quotation tab shown.
                        .Tabs("FUQuotation").Visible = False
                    End With

                    With Me.contextFollowupMenu
                        .Items("ChangeEnquiryTypeToolStripMenuItem").Visible = False
                        .Items("ChangeClosureTypeToolStripMenuItem").Visible = False
                        .Items("AddLinkToolStripMenuItem").Visible = False
                    End With

                    'Contact
                    Me.chkShowNextDetail.Visible = False
                    Me.Label21.Visible = False
                    Me.txtMobile.Visible = False
                    Me.txtNextFollowupTime.Visible = False
                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False

                    Me.tsdbOptions.Visible = False

                    Me.lblMobile.Visible = False
                    Me.txtMobileNo.Visible = False

                    Me.lblWebsite.Visible = False
                    Me.txtWebsite.Visible = False

                    Me.lblCustType.Visible = False
                    Me.txtCustomerType.Visible = False

                    Me.lblEnqTime.Visible = False
                    Me.txtEnqTime.Visible = False

                    Me.lblPriority.Visible = False
                    Me.txtPriority.Visible = False

                    Me.lblReferredby.Visible = False
                    Me.txtReferredBy.Visible = False

                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False

                    Me.Label12.Visible = False
                    Me.txtSEnquiryNo.Visible = False
                    Me.btnPriority.Visible = False
                    Me.lblLeadStage.Visible = False
                    Me.txtEnqStage.Visible = False
                    Me.btnEnqStage.Visible = False
                    Me.lblEnqRegion.Visible = False
                    Me.txtEnqRegion.Visible = False

                    ' Overridden by the later assignment of (605, 293) and (704, 291) in this same
                    ' branch.
                    Me.Label17.Location = New Point(170, 27)
                    Me.txtNextFollowupRemarks.Location = New Point(235, 24)

                    Me.lblEmailId.Location = New Point(605, 116)
                    Me.txtEnqEmailid.Location = New Point(704, 114)

                    Me.lblProEnquiryFor.Location = New Point(605, 145)
                    Me.lstProdEnquiry.Location = New Point(704, 142)

                    Me.Label1.Location = New Point(7, 204)
                    Me.txtEmailId.Location = New Point(103, 203)

                    ' Overridden by (7, 260) and (103, 259) further down this branch.
                    Me.lblRemarks.Location = New Point(336, 77)
                    Me.txtRemarks.Location = New Point(411, 74)

                    Me.Label12.Location = New Point(17, 12)
                    Me.txtSEnquiryNo.Location = New Point(118, 8)

                    Me.grdFollowUp.Size = New Size(558, 325)

                    Me.lblNextFollowupDetails.Location = New Point(605, 235)
                    Me.Label9.Location = New Point(601, 265)
                    Me.txtNextFollowupDate.Location = New Point(704, 262)
                    Me.txtNextFollowupDate.Width = 135

                    Me.Label17.Location = New Point(605, 293)
                    Me.txtNextFollowupRemarks.Location = New Point(704, 291)

                    Me.lblSource.Location = New Point(7, 232)
                    Me.txtSource.Location = New Point(103, 231)
                    Me.txtSource.Width = 301
                    Me.lblRemarks.Location = New Point(7, 260)
                    Me.txtRemarks.Location = New Point(103, 259)
                    Me.txtRemarks.Size = New Size(301, 92)

                    Me.Label19.Location = New Point(13, 9)
                    Me.grdProductDetails.Location = New Point(13, 32)

                    'SEARCH
                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.btnEnquiryType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.TxtTentClosureDate.Visible = False
                    Me.btnTentClosureDate.Visible = False
                    Me.lblAssignedTo.Visible = False
                    Me.txtAssignedTo.Visible = False
                    Me.chkPendingFup.Visible = False

                    ' Search rows shift down by about 14 to 19 pixels compared with edition 2,
                    ' which is why this panel is 210 tall instead of 185.
                    Me.Label16.Location = New Point(17, 23)
                    Me.txtSName.Location = New Point(99, 23)

                    Me.lblSearchText.Location = New Point(17, 56)
                    Me.cboSearchText.Location = New Point(99, 52)
                    Me.txtSearchValue.Location = New Point(240, 52)

                    Me.lblSearchCombo.Location = New Point(17, 86)
                    Me.cboSearchCombo.Location = New Point(99, 82)
                    Me.cboSearchValue.Location = New Point(240, 82)

                    Me.btnSerach.Location = New Point(328, 130)
                    Me.btnShowAll.Location = New Point(22, 130)
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 210
                    Me.SearchBox.Expanded = False

                    Me.utcFollowup.Tabs("FupContact").Visible = False

                    Me.btnDateQ.Visible = False

                    Me.btnFilter.Location = New Point(295, 81)

                ' Edition 4 keeps most fields visible and reorganises the right-hand side instead
                ' of hiding the search rows. Its first pass is the same as edition 7's.
                Case 4
                    'MFG
                    With Me.utcFollowup
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        ' Looked up through VisibleTabs, so this finds the quotation tab only
                        ' while it is already shown and keeps it shown.
                        .VisibleTabs("FUQuotation").Visible = True
                    End With
                    ' Shown here, but the second pass hides this item again for edition 4, so it
                    ' stays visible only in edition 7.
                    Me.contextFollowupMenu.Items("AddAttachmentToolStripMenuItem").Visible = True
                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False
                    Me.tsdbOptions.Visible = False

                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False

                    ' The next-follow-up block moves up to y 210 to 270, with the time box at x
                    ' 825 on the same row as the date box at x 704.
                    Me.lblNextFollowupDetails.Location = New Point(603, 210)
                    Me.Label9.Location = New Point(602, 240)
                    Me.txtNextFollowupDate.Location = New Point(704, 240)
                    Me.txtNextFollowupTime.Location = New Point(825, 240)

                    Me.Label17.Location = New Point(606, 270)
                    Me.txtNextFollowupRemarks.Location = New Point(704, 268)

                    Me.grdFollowUp.Size = New Size(558, 304)

                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.btnEnquiryType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.TxtTentClosureDate.Visible = False
                    Me.btnTentClosureDate.Visible = False
                    Me.lblAssignedTo.Visible = False
                    Me.txtAssignedTo.Visible = False

                    ' Source, priority, lead stage, referred-by and remarks form one column, with
                    ' labels at x 438 and boxes at x 575. Rows fall at y 46, 75, 104, 133 and 162,
                    ' about 29 pixels apart, and the priority and stage buttons sit at x 840.
                    Me.lblSource.Location = New Point(438, 50)
                    Me.txtSource.Location = New Point(575, 46)

                    Me.lblPriority.Location = New Point(438, 79)
                    Me.txtPriority.Location = New Point(575, 75)
                    Me.btnPriority.Location = New Point(840, 78)

                    Me.lblLeadStage.Location = New Point(438, 107)
                    Me.txtEnqStage.Location = New Point(575, 104)
                    Me.btnEnqStage.Location = New Point(840, 109)

                    Me.lblReferredby.Location = New Point(438, 136)
                    Me.txtReferredBy.Location = New Point(575, 133)

                    Me.lblRemarks.Location = New Point(438, 166)
                    Me.txtRemarks.Location = New Point(575, 162)

                    Me.chkPendingFup.Visible = False
                    Me.btnSerach.Location = New Point(328, 130)
                    Me.btnShowAll.Location = New Point(22, 130)
                    ' The panel is widened to 436 and given an open height of 201. Only the
                    ' buttons move here; the search rows keep their designer positions.
                    Me.SearchBox.Width = 436
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 201
                    Me.SearchBox.Expanded = False

                    Me.btnDateQ.Visible = False
                    Me.btnFilter.Location = New Point(295, 81)

                    ' The close button's x of 393 places it near the right edge of the 436-pixel
                    ' panel.
                    Me.btnSearchClose.Location = New Point(393, 2)

                ' Edition 5 changes the fewest controls. It does not hide btnDateQ or move
                ' btnFilter, and it leaves the search panel at its designer size.
                Case 5
                    Me.tsdbOptions.Visible = False
                    ' Found through VisibleTabs only while the link tab is still shown. The final
                    ' line of the method hides FULink through Tabs in any case.
                    Me.utcFollowup.VisibleTabs("FULink").Visible = False

                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False

                    Me.lblNextFollowupDetails.Location = New Point(603, 210)
                    Me.Label9.Location = New Point(602, 240)
                    Me.txtNextFollowupDate.Location = New Point(704, 240)
                    Me.txtNextFollowupTime.Location = New Point(825, 240)

                    Me.Label17.Location = New Point(606, 270)
                    Me.txtNextFollowupRemarks.Location = New Point(704, 268)

                    Me.grdFollowUp.Size = New Size(558, 304)

                    ' An exact string comparison, so the assigned-to field is hidden only when
                    ' CallingFrm equals "My".
                    If CallingFrm = "My" Then
                        Me.lblAssignedTo.Visible = False
                        Me.txtAssignedTo.Visible = False
                    End If

                    ' The financial-year object is queried once for IsEnable and released right
                    ' away. Only the resulting flag is kept.
                    objFinancialYear = New clsApp.DatePeriod.FinancialYear()
                    blnEnable = objFinancialYear.IsEnable
                    objFinancialYear = Nothing

                    ' Both branches set the same four quick-period menu items, so the items always
                    ' share one Enabled value that follows the flag.
                    If blnEnable Then
                        Me.tsmiQFinancialYear.Enabled = True
                        Me.tsmiQFinancialYearCurrent.Enabled = True
                        Me.tsmiQFinancialYearNext.Enabled = True
                        Me.tsmiQFinancialYearPrevious.Enabled = True
                    Else
                        Me.tsmiQFinancialYear.Enabled = False
                        Me.tsmiQFinancialYearCurrent.Enabled = False
                        Me.tsmiQFinancialYearNext.Enabled = False
                        Me.tsmiQFinancialYearPrevious.Enabled = False
                    End If

                ' Edition 7's first pass is identical to edition 4's, apart from the order of the
                ' statements. The two editions differ only because the second pass has no Case 7.
                Case 7
                    Me.btnDateQ.Visible = False
                    Me.btnFilter.Location = New Point(295, 81)

                    With Me.utcFollowup
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .VisibleTabs("FUQuotation").Visible = True
                    End With
                    ' No second-pass case exists for edition 7, so this item stays visible for
                    ' that edition.
                    Me.contextFollowupMenu.Items("AddAttachmentToolStripMenuItem").Visible = True
                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False
                    Me.tsdbOptions.Visible = False

                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False

                    Me.lblNextFollowupDetails.Location = New Point(603, 210)
                    Me.Label9.Location = New Point(602, 240)
                    Me.txtNextFollowupDate.Location = New Point(704, 240)
                    Me.txtNextFollowupTime.Location = New Point(825, 240)

                    Me.Label17.Location = New Point(606, 270)
                    Me.txtNextFollowupRemarks.Location = New Point(704, 268)

                    Me.grdFollowUp.Size = New Size(558, 304)

                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.btnEnquiryType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.TxtTentClosureDate.Visible = False
                    Me.btnTentClosureDate.Visible = False
                    Me.lblAssignedTo.Visible = False
                    Me.txtAssignedTo.Visible = False

                    Me.lblSource.Location = New Point(438, 50)
                    Me.txtSource.Location = New Point(575, 46)

                    Me.lblPriority.Location = New Point(438, 79)
                    Me.txtPriority.Location = New Point(575, 75)
                    Me.btnPriority.Location = New Point(840, 78)

                    Me.lblLeadStage.Location = New Point(438, 107)
                    Me.txtEnqStage.Location = New Point(575, 104)
                    Me.btnEnqStage.Location = New Point(840, 109)

                    Me.lblReferredby.Location = New Point(438, 136)
                    Me.txtReferredBy.Location = New Point(575, 133)

                    Me.lblRemarks.Location = New Point(438, 166)
                    Me.txtRemarks.Location = New Point(575, 162)

                    Me.chkPendingFup.Visible = False
                    Me.btnSerach.Location = New Point(328, 130)
                    Me.btnShowAll.Location = New Point(22, 130)
                    Me.SearchBox.Width = 436
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 201
                    Me.SearchBox.Expanded = False

                    Me.btnSearchClose.Location = New Point(393, 2)

            End Select

            ' Second pass: only tabs and menu items for attachments, quotations, links and FTP
            ' files. It runs after the layout so its values replace first-pass ones. Edition 7 has
            ' no case here and keeps its first-pass settings.
            Select Case lg_Edition
                Case 1, 6
                    With Me.utcFollowup
                        ' These tabs were already hidden by the first pass for these editions.
                        ' Here they are looked up through Tabs rather than VisibleTabs.
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FUQuotation").Visible = False
                    End With

                    ' The attachment and FTP items are hidden, but editions 1 and 6 never touch
                    ' AddLinkToolStripMenuItem. That item keeps its designer visibility even
                    ' though the FULink tab is hidden.
                    With Me.contextFollowupMenu
                        .Items("AddAttachmentToolStripMenuItem").Visible = False
                        .Items("tsmAddFTPFile_contextmenu").Visible = False
                    End With
                ' Repeats the first pass's tab hiding for edition 2 and also hides the attachment,
                ' link and FTP menu items.
                Case 2
                    With Me.utcFollowup
                        .Tabs("FULink").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FUAttachment").Visible = False
                        .Tabs("FUQuotation").Visible = False
                    End With

                    With Me.contextFollowupMenu
                        .Items("AddAttachmentToolStripMenuItem").Visible = False
                        .Items("AddLinkToolStripMenuItem").Visible = False
                        .Items("tsmAddFTPFile_contextmenu").Visible = False
                    End With
                Case 3
                    With Me.utcFollowup
                        .Tabs("FULink").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FUAttachment").Visible = False
                        ' Turns the quotation tab back on through Tabs, which works even though
                        ' the first pass hid it. This is the net result for edition 3.
                        .Tabs("FUQuotation").Visible = True
                    End With

                    With Me.contextFollowupMenu
                        .Items("AddAttachmentToolStripMenuItem").Visible = False
                        .Items("AddLinkToolStripMenuItem").Visible = False
                        .Items("tsmAddFTPFile_contextmenu").Visible = False
                    End With
                Case 4
                    With Me.utcFollowup
                        ' Looked up through VisibleTabs, so this expects the link tab to still be
                        ' visible at this point. The final line hides FULink through Tabs
                        ' regardless.
                        .VisibleTabs("FULink").Visible = False
                        .Tabs("FUAttachments").Visible = False
                        .Tabs("FUAttachment").Visible = False
                        .VisibleTabs("FUQuotation").Visible = True
                    End With

                    With Me.contextFollowupMenu
                        ' Overrides the first pass, which made this item visible, so edition 4
                        ' ends with the attachment menu item hidden.
                        .Items("AddAttachmentToolStripMenuItem").Visible = False
                        .Items("AddLinkToolStripMenuItem").Visible = False
                        .Items("tsmAddFTPFile_contextmenu").Visible = False
                    End With
                Case 5
                    ' Each attachment tab and its menu item follow their own flag. Both lookups go
                    ' through VisibleTabs, which finds a tab only while it is currently shown.
                    If wb_EnableAttachment = True Then
                        Me.utcFollowup.VisibleTabs("FUAttachment").Visible = True
                        Me.contextFollowupMenu.Items("AddAttachmentToolStripMenuItem").Visible = True
                    Else
                        Me.utcFollowup.VisibleTabs("FUAttachment").Visible = False
                        Me.contextFollowupMenu.Items("AddAttachmentToolStripMenuItem").Visible = False
                    End If
                    If wb_EnableAttachment_S = True Then
                        Me.utcFollowup.VisibleTabs("FUAttachments").Visible = True
                        ' The item is picked by position, the sixth entry in the context menu.
                        ' Adding, removing or reordering menu items in the designer changes which
                        ' entry this toggles.
                        Me.contextFollowupMenu.Items.Item(5).Visible = True
                    Else
                        Me.utcFollowup.VisibleTabs("FUAttachments").Visible = False
                        Me.contextFollowupMenu.Items.Item(5).Visible = False
                    End If
            End Select

            ' Runs after both passes for every edition, including unmatched values. Tabs is used
            ' so the link tab is found and hidden even if an earlier step already hid it.
            Me.utcFollowup.Tabs("FULink").Visible = False

        Catch ex As Exception
            ' Any failure, such as a tab or menu key that is not found, lands here. The remaining
            ' statements are skipped, so the form keeps whatever partial layout was applied before
            ' the error.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
