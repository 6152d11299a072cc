' Adjusts the enquiry history form to the running edition and opens the quotation report. The
' edition routine hides tabs and fields and moves the remaining controls into the gaps according
' to lg_Edition. It then applies a rule based on CallingFrm, which runs last and so overrides the
' edition settings. The report routine picks a report file by edition and licence type. It fills
' the header text either from the current team's row in wodt_ReportTitle_Team, through a ByRef
' helper, or from the form's pRt fields, and filters the report to wl_QhID. The three grid
' routines set headers, widths and visibility by column position on grids that already have
' columns, and every routine shows its own exceptions in a message box instead of passing them up.
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the designer layout in place, so it expects the controls and named tabs to exist
    ''' already, and running it twice only repeats the same assignments.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try

            ' Edition values not listed here leave the designer layout untouched apart from the
            ' two steps after this Select.
            Select Case lg_Edition

                ' Editions 1 and 6 share one layout: most extra tabs are hidden and the search
                ' panel is compacted because the region field is removed.
                Case 1, 6
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQMoreDetails").Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQLink").Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = False

                    Me.utcEnquiryHistory.VisibleTabs.Item("EQQuotation").Visible = False

                    Me.utcEnquiryHistory.VisibleTabs.Item("EQRe-Assign").Visible = False

                    Me.utcEnquiryHistory.VisibleTabs.Item("EQStatus").Visible = False

                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False

                    ' With the region row gone, the search group shrinks to 295x230 and both
                    ' buttons move up to y 175, just below the product list placed at y 151.
                    Me.ultraSearchGrpBox.ExpandedSize = New System.Drawing.Size(295, 230)
                    Me.btnSearch.Location = New System.Drawing.Point(100, 175)
                    Me.btnShowAll.Location = New System.Drawing.Point(186, 175)

                    ' Email moves to y 124–127 and the product list to y 151–154, closing the
                    ' vertical gap the hidden region row leaves.
                    Me.lblEmailId.Location = New System.Drawing.Point(9, 127)
                    Me.txtEnqEmailid.Location = New System.Drawing.Point(111, 124)
                    Me.lblProEnquiryFor.Location = New System.Drawing.Point(9, 154)
                    Me.lstProdEnquiry.Location = New System.Drawing.Point(111, 151)

                    Me.chkShowNextDetail.Visible = False

                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.txtTentClosureDate.Visible = False

                ' Edition 3 keeps the quotation, re-assign and status tabs but drops the
                ' attachment and link tabs.
                Case 3
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQLink").Visible = False

                    Me.chkShowNextDetail.Visible = False

                    Me.lblWebsite.Visible = False
                    Me.txtWebsite.Visible = False
                    Me.lblReferredby.Visible = False
                    Me.txtReferredBy.Visible = False

                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False
                    Me.lblPriority.Visible = False
                    Me.txtPriority.Visible = False

                    ' Hiding the payment group frees space, so customer type moves to y 272–273
                    ' and remarks move to the right-hand column at x 346–417.
                    Me.grpPayment.Visible = False
                    Me.lblCustType.Location = New System.Drawing.Point(18, 273)
                    Me.txtCustomerType.Location = New System.Drawing.Point(105, 272)
                    Me.lblRemarks.Location = New System.Drawing.Point(346, 87)
                    Me.txtRemarks.Location = New System.Drawing.Point(417, 84)
                    Me.btnSearch.Location = New System.Drawing.Point(100, 267)
                    Me.btnShowAll.Location = New System.Drawing.Point(186, 267)
                    ' The buttons sit at y 267 inside a group expanded to 325 high, which leaves
                    ' room below the customer type row at 272.
                    Me.ultraSearchGrpBox.ExpandedSize = New System.Drawing.Size(295, 325)

                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.txtTentClosureDate.Visible = False

                ' Edition 4 forces the quotation and re-assign tabs visible, and the CallingFrm
                ' step further down can still hide re-assign again.
                Case 4
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQQuotation").Visible = True
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQRe-Assign").Visible = True

                    'History is not available with a desktop licence
                    Me.tsmiHistory.Visible = False
                    ' Each attachment tab follows its own flag: EQAttachments follows
                    ' wb_EnableAttachment_S and EQAttachment follows wb_EnableAttachment, so
                    ' either tab can appear without the other.
                    If wb_EnableAttachment_S Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = False
                    End If
                    If wb_EnableAttachment Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = False
                    End If
                    Me.Label42.Visible = False
                    Me.txtIncentive.Visible = False
                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False
                    Me.lblName.Visible = False
                    Me.txtEnqName.Visible = False
                    Me.lblContactPerson.Visible = False
                    Me.txtEnqContact.Visible = False
                    Me.lblTelephone.Visible = False
                    Me.txtEnqTeleNo.Visible = False
                    Me.Label25.Visible = False
                    Me.txtMobile.Visible = False
                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False
                    Me.lblEmailId.Visible = False
                    Me.txtEnqEmailid.Visible = False
                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False
                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.txtTentClosureDate.Visible = False
                    ' With the contact fields hidden, the follow-up and assignment controls move
                    ' into a column starting near x 472–547 so the panel has no empty rows.
                    Me.lblNextFollowupDetails.Location = New System.Drawing.Point(547, 44)
                    Me.lblNextDate.Location = New System.Drawing.Point(545, 70)
                    Me.txtNextFollowupDate.Location = New System.Drawing.Point(642, 68)
                    Me.txtNextFollowupTime.Location = New System.Drawing.Point(765, 68)
                    Me.Label7.Location = New System.Drawing.Point(549, 98)
                    Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(642, 97)
                    Me.lblReferredby.Location = New System.Drawing.Point(472, 153)
                    Me.txtReferredBy.Location = New System.Drawing.Point(596, 150)
                    Me.lblRemarks.Location = New System.Drawing.Point(472, 189)
                    Me.txtRemarks.Location = New System.Drawing.Point(596, 180)
                    Me.lblAssignedTo.Location = New System.Drawing.Point(473, 258)
                    Me.txtAssignedTo.Location = New System.Drawing.Point(596, 255)
                    Me.lblTeam.Visible = False
                    Me.txtTeam.Visible = False
                    Me.tsmiFinancialYear.Visible = False
                    Me.lblDate.Visible = False
                    Me.cboDateFilter.Visible = False
                    Me.btnDateFilterSearch.Visible = False
                    ' The date-filter combo and its search button are hidden, so the from/to
                    ' pickers move to the first row (y 14–18) and the filter name to the second (y
                    ' 44–47). The group height is then cut to 165.
                    Me.lblFromDate.Location = New System.Drawing.Point(17, 18)
                    Me.dtpFromDate.Location = New System.Drawing.Point(88, 14)
                    Me.lblToDate.Location = New System.Drawing.Point(218, 18)
                    Me.dtpToDate.Location = New System.Drawing.Point(243, 14)
                    Me.btnFilter.Location = New System.Drawing.Point(316, 84)
                    Me.lblDateFilterName.Location = New System.Drawing.Point(17, 47)
                    Me.txtDateFilterName.Location = New System.Drawing.Point(88, 44)
                    Me.uegbDateFilter.Height = 165
                ' Case 7 applies the same settings as Case 4, only in a different order, and both
                ' end with the same visible state. Keep the two blocks matching when either one
                ' changes.
                Case 7
                    Me.lblTeam.Visible = False
                    Me.txtTeam.Visible = False
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQQuotation").Visible = True
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQRe-Assign").Visible = True

                    If wb_EnableAttachment_S Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = False
                    End If
                    If wb_EnableAttachment Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = False
                    End If
                    Me.Label42.Visible = False
                    Me.txtIncentive.Visible = False
                    Me.lblAttendedBy.Visible = False
                    Me.txtAttendedBy.Visible = False
                    Me.lblName.Visible = False
                    Me.txtEnqName.Visible = False
                    Me.lblContactPerson.Visible = False
                    Me.txtEnqContact.Visible = False
                    Me.lblTelephone.Visible = False
                    Me.txtEnqTeleNo.Visible = False
                    Me.Label25.Visible = False
                    Me.txtMobile.Visible = False
                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False
                    Me.lblEmailId.Visible = False
                    Me.txtEnqEmailid.Visible = False
                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False
                    Me.lblEnqType.Visible = False
                    Me.txtEnqType.Visible = False
                    Me.lblTentClosureDate.Visible = False
                    Me.txtTentClosureDate.Visible = False
                    Me.lblNextFollowupDetails.Location = New System.Drawing.Point(547, 44)
                    Me.lblNextDate.Location = New System.Drawing.Point(545, 70)
                    Me.txtNextFollowupDate.Location = New System.Drawing.Point(642, 68)
                    Me.txtNextFollowupTime.Location = New System.Drawing.Point(765, 68)
                    Me.Label7.Location = New System.Drawing.Point(549, 98)
                    Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(642, 97)
                    Me.lblReferredby.Location = New System.Drawing.Point(472, 153)
                    Me.txtReferredBy.Location = New System.Drawing.Point(596, 150)
                    Me.lblRemarks.Location = New System.Drawing.Point(472, 189)
                    Me.txtRemarks.Location = New System.Drawing.Point(596, 180)
                    Me.lblAssignedTo.Location = New System.Drawing.Point(473, 258)
                    Me.txtAssignedTo.Location = New System.Drawing.Point(596, 255)
                    Me.tsmiFinancialYear.Visible = False
                    Me.lblDate.Visible = False
                    Me.cboDateFilter.Visible = False
                    Me.btnDateFilterSearch.Visible = False
                    Me.lblFromDate.Location = New System.Drawing.Point(17, 18)
                    Me.dtpFromDate.Location = New System.Drawing.Point(88, 14)
                    Me.lblToDate.Location = New System.Drawing.Point(218, 18)
                    Me.dtpToDate.Location = New System.Drawing.Point(243, 14)
                    Me.btnFilter.Location = New System.Drawing.Point(316, 84)
                    Me.lblDateFilterName.Location = New System.Drawing.Point(17, 47)
                    Me.txtDateFilterName.Location = New System.Drawing.Point(88, 44)
                    Me.uegbDateFilter.Height = 165

                    'History is not available with a desktop licence
                    Me.tsmiHistory.Visible = False

                ' Edition 5 keeps the team and region-independent fields but hides the enquirer
                ' contact block, and it is the only branch that sets the financial-year menus.
                Case 5
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQLink").Visible = False
                    If wb_EnableAttachment_S Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachments").Visible = False
                    End If
                    If wb_EnableAttachment Then
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = True
                    Else
                        Me.utcEnquiryHistory.VisibleTabs.Item("EQAttachment").Visible = False
                    End If

                    Me.lblName.Visible = False
                    Me.txtEnqName.Visible = False

                    Me.lblContactPerson.Visible = False
                    Me.txtEnqContact.Visible = False
                    Me.lblTelephone.Visible = False
                    Me.txtEnqTeleNo.Visible = False
                    Me.Label25.Visible = False
                    Me.txtMobile.Visible = False
                    Me.lblRegion.Visible = False
                    Me.txtRegion.Visible = False

                    Me.lblEmailId.Visible = False
                    Me.txtEnqEmailid.Visible = False
                    Me.lblProEnquiryFor.Visible = False
                    Me.lstProdEnquiry.Visible = False

                    ' These follow-up positions differ slightly from those used by editions 4 and
                    ' 7 (x 555/660/780 instead of 545/642/765), because this edition keeps other
                    ' controls on the panel.
                    Me.lblNextFollowupDetails.Location = New System.Drawing.Point(555, 44)
                    Me.lblNextDate.Location = New System.Drawing.Point(555, 75)
                    Me.txtNextFollowupDate.Location = New System.Drawing.Point(660, 73)
                    Me.txtNextFollowupTime.Location = New System.Drawing.Point(780, 73)
                    Me.Label7.Location = New System.Drawing.Point(555, 105)
                    Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(660, 105)

                    ' IsEnable is read once into a local value and the object is released at once.
                    ' The menus then take their Enabled state from that single reading.
                    Dim wobk_IsAllowEnable As Boolean
                    Dim wo_FinancialYear As New clsApp.DatePeriod.FinancialYear
                    wobk_IsAllowEnable = wo_FinancialYear.IsEnable
                    wo_FinancialYear = Nothing

                    ' Both the enquiry financial-year menu and the quotation financial-year menu,
                    ' together with their current, next and previous items, are switched together
                    ' so they never disagree.
                    If wobk_IsAllowEnable = True Then
                        Me.tsmiFinancialYear.Enabled = True
                        Me.tsmiFinanCurrent.Enabled = True
                        Me.tsmiFinanNext.Enabled = True
                        Me.tsmiFinanPrevious.Enabled = True

                        Me.tsmiQFinancialYear.Enabled = True
                        Me.tsmiQFinancialYearCurrent.Enabled = True
                        Me.tsmiQFinancialYearNext.Enabled = True
                        Me.tsmiQFinancialYearPrevious.Enabled = True
                    Else
                        Me.tsmiFinancialYear.Enabled = False
                        Me.tsmiFinanCurrent.Enabled = False
                        Me.tsmiFinanNext.Enabled = False
                        Me.tsmiFinanPrevious.Enabled = False

                        Me.tsmiQFinancialYear.Enabled = False
                        Me.tsmiQFinancialYearCurrent.Enabled = False
                        Me.tsmiQFinancialYearNext.Enabled = False
                        Me.tsmiQFinancialYearPrevious.Enabled = False
                    End If

            End Select

            ' Runs after the edition branch, so the link tab ends hidden for every edition
            ' whatever a case above set.
            Me.utcEnquiryHistory.VisibleTabs.Item("EQLink").Visible = False

            ' "My" hides re-assign even for editions 4 and 7, which showed it above. "Team" and
            ' "Organization" leave the edition result as it is, and any other value also changes
            ' nothing.
            Select Case CallingFrm
                Case "My"
                    Me.utcEnquiryHistory.VisibleTabs.Item("EQRe-Assign").Visible = False
                Case "Team"

                Case "Organization"

            End Select

        Catch ex As Exception
            ' An exception here, for example a tab key not found, skips every remaining step,
            ' including the link and CallingFrm rules.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a modal report form for the quotation whose id is in wl_QhID, and disposes the form
    ''' once the dialog closes.
    ''' </summary>
    Private Sub wp_GetReport_Quotation_View()
        ' The cursor is reset only after the Try block. Because exceptions are caught, the reset
        ' runs on both the success and the error path.
        Me.Cursor = Cursors.WaitCursor

        Dim wof_Report As New frmReport
        Dim wo_rtName As String
        Dim wo_rtAddress As String
        Dim wo_rtContact As String
        Dim wo_rtTaxNo As String
        Dim wo_isCheckCp As Boolean

        Try
            wof_Report.Title = "Quotation"


            ' Edition 4 chooses its file by lg_LicenseType: 3 gives Quote_Pro_SQL.rpt and any
            ' other value gives Quote_Pro_Access.rpt. Edition 5 gives Quote_Ent_SQL.rpt and
            ' edition 7 gives Quote_Pre_SQL.rpt.
            Select Case lg_Edition
                Case 4, 5, 6, 7
                    If lg_Edition = 4 Then
                        If lg_LicenseType = 3 Then
                            wof_Report.ReportName = "Quote_Pro_SQL.rpt"
                        Else
                            wof_Report.ReportName = "Quote_Pro_Access.rpt"
                        End If
                    End If

                    If lg_Edition = 5 Then
                        wof_Report.ReportName = "Quote_Ent_SQL.rpt"
                    End If

                    If lg_Edition = 7 Then
                        wof_Report.ReportName = "Quote_Pre_SQL.rpt"
                    End If
            End Select


            ' For edition 5 the header comes from the team-specific title when a row exists for
            ' wl_TeamID. Otherwise it falls back to the form-wide pRt values.
            If lg_Edition = 5 Then 'Enterprise
                ' The locals are set to empty strings first, so if the helper fails before writing
                ' them the report gets empty header text instead of unassigned values.
                wo_rtName = "" : wo_rtAddress = "" : wo_rtContact = "" : wo_rtTaxNo = ""
                ' The helper writes all five arguments by reference, and it also sets the cursor
                ' to Arrow before the dialog opens.
                Call wp_Set_ReportTitle_Team(wo_rtName, wo_rtAddress, wo_rtContact, wo_rtTaxNo, wo_isCheckCp)

                ' wo_isCheckCp starts False and only turns True when the team has no row. An
                ' exception in the helper therefore leaves it False, and the empty strings are
                ' used.
                If wo_isCheckCp = False Then
                    wof_Report.pRtName = wo_rtName
                    wof_Report.pRtAddress = wo_rtAddress
                    wof_Report.pRtContact = wo_rtContact
                    wof_Report.pRtTaxNo = wo_rtTaxNo
                Else
                    wof_Report.pRtName = pRtName
                    wof_Report.pRtAddress = pRtAddress
                    wof_Report.pRtContact = pRtContact
                    wof_Report.pRtTaxNo = pRtTaxNo
                End If
            Else
                ' Editions other than 5 always use the form-wide pRt header values.
                wof_Report.pRtName = pRtName
                wof_Report.pRtAddress = pRtAddress
                wof_Report.pRtContact = pRtContact
                wof_Report.pRtTaxNo = pRtTaxNo
            End If

            ' Concatenates the id into the formula. With wl_QhID = 42 the text becomes
            ' {QuotationHeader.qhId}=42, so only that quotation header's rows print.
            wof_Report.SelectionFormula = "{QuotationHeader.qhId}=" & wl_QhID


            ' Blocks until the user closes the report, and only then does the Finally block
            ' dispose it.
            wof_Report.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            wof_Report.Dispose()
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up the title row for wl_TeamID and returns its four text fields through the ByRef
    ''' arguments. isCheckCpReportTitle is set to True only when the team has no row, and is
    ''' otherwise left as the caller passed it.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_Team(ByRef rtName As String, ByRef rtAddress As String, ByRef rtContact As String, ByRef rtTaxNo As String, ByRef isCheckCpReportTitle As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim rowTeamRt As DataRow
        Dim rowIndexTeamRt_Ct As Long  'rowIndex current
        Try
            ' Rows.Find needs a primary key on the table, so tID is made the key before the
            ' lookup. The assignment throws if tID holds duplicates or nulls, which ends in the
            ' message box with the outputs unchanged.
            Dim dcTeamRt(0) As DataColumn
            dcTeamRt(0) = wodt_ReportTitle_Team.Columns("tID")
            wodt_ReportTitle_Team.PrimaryKey = dcTeamRt

            ' Find returns Nothing when no row has that team id. IndexOf then reports -1, which
            ' the next check turns into the fallback flag.
            rowTeamRt = wodt_ReportTitle_Team.Rows.Find(wl_TeamID)
            rowIndexTeamRt_Ct = wodt_ReportTitle_Team.Rows.IndexOf(rowTeamRt)


            ' When the team has no row, the text arguments are left untouched, and only the flag
            ' tells the caller to use the form-wide header.
            If rowIndexTeamRt_Ct = -1 Then
                isCheckCpReportTitle = True
            Else
                If wodt_ReportTitle_Team.Rows.Count > 0 Then
                    ' Each column is tested for DBNull separately and mapped to an empty string,
                    ' because assigning a DBNull value to a String would raise an error.
                    If IsDBNull(rowTeamRt("tReportName")) Then
                        rtName = ""
                    Else
                        rtName = rowTeamRt("tReportName")
                    End If

                    If IsDBNull(rowTeamRt("tReportAddress")) Then
                        rtAddress = ""
                    Else
                        rtAddress = rowTeamRt("tReportAddress")
                    End If

                    If IsDBNull(rowTeamRt("tReportContact")) Then
                        rtContact = ""
                    Else
                        rtContact = rowTeamRt("tReportContact")
                    End If

                    If IsDBNull(rowTeamRt("tReportTaxNo")) Then
                        rtTaxNo = ""
                    Else
                        rtTaxNo = rowTeamRt("tReportTaxNo")
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Resets the cursor to Arrow even when the caller still expects the wait cursor, so the
        ' caller's later steps run with the normal cursor.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works by column position, so the grid must already have at least eight columns in that
    ''' order, or the indexer throws and the message box appears.
    ''' </summary>
    Private Sub wp_AddTblStyleFollowup()
        Try
            Me.grdFollowUp.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            ' The four visible columns total 887 pixels (120+100+120+547), and columns 4 to 7 stay
            ' in the grid with their values, only hidden.
            With grdFollowUp
                .Columns(0).HeaderText = "Date"
                .Columns(0).Width = 120
                .Columns(1).HeaderText = "Time"
                .Columns(1).Width = 100

                .Columns(2).HeaderText = "Type"
                .Columns(2).Width = 120
                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 547
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Also indexes by position and needs at least four columns. Every column is made read-only so
    ''' the attachment list cannot be edited in the grid.
    ''' </summary>
    Private Sub wp_AddTableStyleAttachment()
        Try
            Me.grdAttachment.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdAttachment
                .Columns(0).HeaderText = "Date"
                .Columns(0).Width = 90
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "File Name"
                .Columns(1).Width = 300
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The document type column is shown only in edition 5. The total visible width is
                ' therefore 1310 pixels in that edition and 1060 in the others.
                If lg_Edition = 5 Then
                    .Columns(2).HeaderText = "Document Type"
                    .Columns(2).Width = 250
                    .Columns(2).ReadOnly = True
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(2).Visible = False
                End If

                ' The notes column is styled the same way in every edition, whatever happens to
                ' column 2.
                .Columns(3).HeaderText = "Notes"
                .Columns(3).Width = 670
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the first four quotation columns by position. Any further columns keep their default
    ''' header and width.
    ''' </summary>
    Private Sub wp_AddTableStyleQuotation()
        Try
            Me.grdQuotation.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdQuotation
                .Columns(0).HeaderText = "QID"
                .Columns(0).Width = 120
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The id column is styled and then hidden, so its value stays in each row while
                ' the user sees only number, date and amount.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Quotation No"
                .Columns(1).Width = 120
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 120
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Amount is left-aligned like the text columns, so changing its alignment touches
                ' only this column's style.
                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 120
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
