' Fills two captions on the report form from the numeric Tag of the node selected in tvReports.
' lblHeading gets a fixed report name, and lblFilteredBy describes the active date range from
' dtpFromDate and dtpToDate. The two title routines branch on the same Tag values, so any new
' report node needs a case in both to get a heading and a filter caption. Separate helpers apply
' the shared gc_BackColor to the form, toolbar and grid, and read the attachment flags from
' clsControlPanel for some editions. Each routine catches its own exceptions and shows them in a
' message box instead of passing them to the caller.
Imports System.DBNull
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the selected node's Tag to a fixed heading, with no database or date lookup involved.
    ''' Tags such as 100601 and 100602 sit beside four-digit tags such as 1001, so they are separate
    ''' values here, not ranges. A Tag with no matching case leaves lblHeading showing whatever it
    ''' showed before.
    ''' </summary>
    Private Sub wp_SetTitle()
        ' The wait cursor is set before the Try and restored after End Try. Because the Catch
        ' handles every exception, the arrow cursor comes back on both the normal path and the
        ' error path.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CType to Long accepts a boxed number or a numeric string in Tag, and a Tag of
            ' Nothing converts to 0, which falls to Case Else. A non-numeric Tag raises
            ' InvalidCastException, and having no selected node raises NullReferenceException;
            ' both are reported by the Catch below.
            Select Case CType(tvReports.SelectedNode.Tag, Long)
                Case 1001
                    lblHeading.Text = "Employee (Users)"
                Case 1002
                    lblHeading.Text = "Customer"
                Case 1003
                    lblHeading.Text = "Product"
                Case 1004
                    lblHeading.Text = "Parameter"
                Case 1005
                    lblHeading.Text = "Tax"
                Case 100601
                    lblHeading.Text = "Team List"
                Case 100602
                    lblHeading.Text = "Team Employee"
                Case 100701
                    lblHeading.Text = "Terms List"
                Case 100702
                    lblHeading.Text = "Terms Details"
                Case 1008
                    lblHeading.Text = "Brand"
                Case 1101
                    lblHeading.Text = "Lead List"
                Case 1102
                    lblHeading.Text = "Open Leads"
                Case 1103
                    lblHeading.Text = "Lead Products"
                Case 1104
                    lblHeading.Text = "Unassigned Leads"
                Case 1201
                    lblHeading.Text = "Followup List"
                Case 1202
                    lblHeading.Text = "Followup Pending"
                Case 1203
                    lblHeading.Text = "Followup Unattended"

                ' 1204 and 1205 are separate report nodes with their own headings, and
                ' wp_SetFilterTitle also gives each its own caption text.
                Case 1204
                    lblHeading.Text = "Followup Attachment"
                Case 1205
                    lblHeading.Text = "Followup Attachment(s)"

                Case 1301
                    lblHeading.Text = "Quotation List"
                Case 1302
                    lblHeading.Text = "Quotation Products"
                Case 1303
                    lblHeading.Text = "Quotation Tax"
                Case 1304
                    lblHeading.Text = "Quotation Terms"
                Case 1401
                    lblHeading.Text = "Tentative Closure List"
                Case 1402
                    lblHeading.Text = "Tentative Closure UnTagged"
                Case 1501
                    lblHeading.Text = "Closure List"
                Case 1502
                    lblHeading.Text = "Closure Products (Lead)"
                Case 150301
                    lblHeading.Text = "Won List"
                Case 150302
                    lblHeading.Text = "Won Products"

                Case 1601
                    lblHeading.Text = "Others - Last Login"
                Case 1701
                    lblHeading.Text = "More - Lead Products"

                ' The empty Case Else makes unknown tags a silent no-op rather than an error, so
                ' lblHeading keeps its previous text.
                Case Else
            End Select
        Catch ex As Exception
            ' Errors here are only reported, not rethrown, so the caller carries on with the
            ' heading possibly unchanged.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This is reached after the Catch as well, so the wait cursor from the start of the method
        ' is always cleared.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the "filtered by" caption from the selected report's Tag and the Checked state of the
    ''' two date pickers. Every report case follows the same four-way pattern: both dates give a
    ''' period, only the from date gives an open end, only the to date gives a cut-off, and neither
    ''' gives an "All ..." text. The date picker values are only read to format text; no filtering
    ''' happens here.
    ''' </summary>
    Private Sub wp_SetFilterTitle()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This uses the same Tag conversion as wp_SetTitle, so the same Nothing, non-numeric
            ' and no-selection cases apply. Every tag that wp_SetTitle names is matched here too,
            ' either in the blank-caption group or in its own case.
            Select Case CType(tvReports.SelectedNode.Tag, Long)
                ' For these reports the caption is set to an empty string, not left alone. A
                ' caption from a previously selected date-filtered report therefore does not carry
                ' over.
                Case 1001, 1002, 1003, 1004, 1005, 100601, 100602, 100701, 100702, 1008, 1102, 1104, 1202, 1203, 1402, 1601
                    lblFilteredBy.Text = ""
                Case 1101
                    ' And is not short-circuiting in VB, but both operands are simple property
                    ' reads, so evaluating both is harmless. The four branches cover every
                    ' combination of the two Checked flags.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        ' FormatDateTime with ShortDate uses the current culture's short date
                        ' pattern. For example, 1 March and 31 March would appear as something
                        ' like "Lead date for the period 3/1/2024 To 3/31/2024" under a US
                        ' culture; only the date part of Value is shown.
                        lblFilteredBy.Text = "Lead date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        ' This branch is for only the from picker checked. The to picker's Value
                        ' is ignored here even though it still holds a date, because an unchecked
                        ' picker still has a Value.
                        lblFilteredBy.Text = "Lead date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        ' With neither picker checked, the caption names the whole report instead
                        ' of a date range.
                        lblFilteredBy.Text = "All Lead"
                    End If
                ' This uses the lead date wording with its own "All" text. Case 1701 below
                ' produces the same "All Lead Product wise" text when no dates are checked.
                Case 1103
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Lead date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Lead Product wise"
                    End If
                Case 1201
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Followup date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Followup date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Followup date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Followup List"
                    End If
                ' The attachment reports use the same four-way pattern, and only the prefix text
                ' differs between 1204 and 1205.
                Case 1204
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead Attachment date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Lead Attachment date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead Attachment date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Lead Attachment"
                    End If

                Case 1205
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead AttachmentS date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Lead AttachmentS date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead AttachmentS date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Lead AttachmentS"
                    End If

                ' The four quotation reports, 1301 to 1304, share identical date wording. Only the
                ' text for the no-dates branch tells them apart.
                Case 1301
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Quotation List"
                    End If
                ' This is the same date text as 1301. The captions of these reports differ only
                ' when neither date is checked.
                Case 1302
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Product Wise Quotation"
                    End If
                Case 1303
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Quotation Tax"
                    End If
                Case 1304
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Quotation Terms"
                    End If
                ' Tentative closure captions follow the same pattern, keyed to the tentative
                ' closure date.
                Case 1401
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Tentative Closure date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Tentative Closure date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Tentative Closure date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Tentative Closure List"
                    End If
                Case 1501
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Closure date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Closure date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Closure date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Closure List"
                    End If
                Case 1502
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Closure date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Closure date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Closure date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Closure Products(Lead)"
                    End If
                ' Won reports 150301 and 150302 share the "Won date" wording and differ only in
                ' their "All ..." text.
                Case 150301
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Won date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Won date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Won date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Won List"
                    End If
                Case 150302
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Won date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Won date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Won date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Won Product wise"
                    End If
                ' This reuses the lead date wording and the same "All" text as case 1103. A user
                ' therefore sees identical captions for these two reports.
                Case 1701
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Lead date form " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Lead date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Lead Product wise"
                    End If

                ' Unknown tags leave lblFilteredBy unchanged, unlike the explicit group above,
                ' which clears it.
                Case Else
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is restored after the Try block, so the error path also returns to the arrow.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the toolbar and the grid layout's base
    ''' appearance. This routine does not change the cursor, and failures are only shown in a
    ''' message box.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            ultragrdReports.DisplayLayout.Appearance.BackColor = gc_BackColor
            ' BackColor2 is the second colour an Infragistics appearance uses when a gradient
            ' style is in effect. Pairing it with white lets the grid blend from gc_BackColor to
            ' white under such a style.
            ultragrdReports.DisplayLayout.Appearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the attachment settings into form fields for edition 5 or 7 only. For any other
    ''' lg_Edition value, wb_EnableAttachment and wb_EnableAttachment_S keep whatever values they
    ''' already hold.
    ''' </summary>
    Private Sub wp_CP_Settings()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Or lg_Edition = 7 Then
                ' Each clsControlPanel object is created fresh on every call and kept in a form
                ' field. The flag it exposes is copied straight into the matching wb_ field.
                wo_cpAttachment = New clsControlPanel.Attachment
                wb_EnableAttachment = wo_cpAttachment.pIsAttachment
                wo_cpAttachmentS = New clsControlPanel.AttachmentS
                ' The single and plural attachment flags are read from two separate control panel
                ' classes, matching the separate 1204 and 1205 report nodes.
                wb_EnableAttachment_S = wo_cpAttachmentS.pIsAttachmentS
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' The cursor reset sits after End Try, so a failed control panel read still restores the
        ' arrow cursor.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
