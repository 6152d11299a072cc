' Handles follow-up and attachment deletion on the lead details form, opens the quotation report,
' and opens a quotation window. Deleting a follow-up removes its database row first, then reads
' the highest remaining fupID for the enquiry, and uses it to clear or restore the Enquiry row's
' next-follow-up and reminder fields. The same values are copied into ObjectForm.dt_followup so
' the shared follow-up list matches. The report path picks a report file by lg_Edition and
' lg_LicenseType and fills a title block from either team or company-wide values. Most handlers
' set the wait cursor, delegate to a worker routine and show any exception message in a message
' box.
Imports System.IO
Imports Infragistics.Win
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data
Imports System.Data.OleDb
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes locate rows with Rows.Find, which needs a primary key on this table (fupID) and on
    ''' wodt_FollowUpAttachment (eaID) before any delete handler runs.
    ''' </summary>
    Public wodt_FollowUpDetail As New DataTable
    Dim wodt_FollowUpAttachment As New DataTable
    Dim wodt_FollowupFTP As New DataTable
    Dim wodt_FollowupLink As New DataTable
    Dim wodt_ProductDetail As New DataTable
    Dim wodt_Quotation As New DataTable
    Dim wodt_ContactDetail As New DataTable


#Region "frmLead followup"
    ''' <summary>
    ''' Deletes the selected follow-up, then recomputes the enquiry's next follow-up. Example: with
    ''' follow-ups 4, 7 and 9, deleting 9 leaves a maximum of 7, and 7 &lt; 9, so row 7's values are
    ''' written to Enquiry. Deleting 4 leaves a maximum of 9, which is not below 4, so neither
    ''' branch runs and Enquiry is unchanged. Deleting the only follow-up leaves DBNull, which
    ''' becomes 0, so the fields are cleared.
    ''' </summary>
    Private Sub wp_DeleteFollowupDetail()
        Dim wdr_FDelete As DataRow
        Dim wdr_EUpdate As DataRow
        Dim wl_fupID As Long
        Dim wl_EUpdateIndex As Long
        Dim tmpCmd As String
        Try
            ' Reads the key from the grid's current row; with no current row this throws and the
            ' Catch below reports it.
            wl_fupID = grdFollowUp.CurrentRow.Cells("fupID").Value
            wdr_EUpdate = wodt_FollowUpDetail.Rows.Find(wl_fupID)
            ' The database delete must come before the MAX query so that query sees only the
            ' remaining follow-ups.
            tmpCmd = "DELETE FROM Followup WHERE fupID = " & wdr_EUpdate("fupID")
            clsDataStore.Access.DeleteStatement(tmpCmd)
            wodt_FollowUpDetail.Rows.Remove(wdr_EUpdate)
            Dim tmpNextFupDate As String = ""
            Dim tmpNextFupTime As String = ""
            Dim tmpNextFupRemarks As String = ""

            Dim tmpMaxFollowupID As Object, tmpMaxFollowupValue As Long = 0
            ' MAX returns DBNull when the enquiry has no follow-ups left; that case is mapped to 0
            ' below.
            tmpMaxFollowupID = clsDataStore.Access.GetSingleValue("SELECT MAX(fupID) From FollowUp WHERE enqID=" & wl_enqID)

            If IsDBNull(tmpMaxFollowupID) = True Then
                tmpMaxFollowupValue = 0

            Else
                tmpMaxFollowupValue = tmpMaxFollowupID
            End If
            Dim rembefore As Long, reminder As Boolean, remind As String
            ' The "NULL" strings are concatenated without quotes, so SQL receives a NULL literal,
            ' while the empty remarks value goes in as a quoted empty string.
            If tmpMaxFollowupValue = 0 Then
                tmpNextFupDate = "NULL"
                tmpNextFupTime = "NULL"
                tmpNextFupRemarks = ""
                reminder = False
                rembefore = 0
                remind = "NULL"


                ' Replace doubles single quotes so remarks such as O'Neil become O''Neil inside
                ' the SQL literal.
                tmpCmd = "UPDATE Enquiry SET " & _
                        " enqIsReminderNeeded =" & ClsValueParser.BooleanValue(reminder) & _
                        ",enqRemindBefore_syscID=" & rembefore & _
                        ",enqRemindOn=" & remind & _
                        ",enqNextFupDate=" & tmpNextFupDate & _
                        ",enqNextFupTime=" & tmpNextFupTime & _
                        ",enqNextFupRemarks='" & Replace(tmpNextFupRemarks, "'", "''") & "'" & _
                        " WHERE enqID=" & wl_enqID
                clsDataStore.Access.UpdateStatement(tmpCmd)

            ElseIf tmpMaxFollowupValue < wl_fupID Then
                ' This runs only when the deleted row had the highest id, i.e. the enquiry's next
                ' follow-up came from it. The lookup is on the local table, which must still hold
                ' the row with the new maximum id.
                wdr_FDelete = wodt_FollowUpDetail.Rows.Find(tmpMaxFollowupValue)
                wl_EUpdateIndex = wodt_FollowUpDetail.Rows.IndexOf(wdr_FDelete)

                ' The date becomes yyyy/MM/dd. The time goes through the short-time string and
                ' CDate to HH:mm, so 2:30 PM becomes "14:30".
                tmpNextFupDate = Format(wdr_FDelete("fupnextdate"), "yyyy/MM/dd")
                tmpNextFupTime = FormatDateTime(wdr_FDelete("fupNextTime"), DateFormat.ShortTime)
                tmpNextFupTime = Format(CDate(tmpNextFupTime), "HH:mm")
                tmpNextFupRemarks = wdr_FDelete("fupRemarks")
                reminder = wdr_FDelete("enqIsReminderNeeded")
                rembefore = wdr_FDelete("enqRemindBefore_syscID")
                ' remind ends up as either an unquoted Null or a quoted 'yyyy-MM-dd short-time'
                ' literal, matching how it is spliced into the UPDATE.
                If IsDBNull(wdr_FDelete("enqRemindOn")) = True Then
                    remind = "Null"
                Else
                    remind = "'" & Format(wdr_FDelete("enqRemindOn"), "yyyy-MM-dd") & " " & FormatDateTime(wdr_FDelete("enqRemindOn"), DateFormat.ShortTime) & "'"
                End If
                tmpCmd = "UPDATE Enquiry SET " & _
                        " enqIsReminderNeeded =" & ClsValueParser.BooleanValue(reminder) & _
                        ",enqRemindBefore_syscID=" & rembefore & _
                        ",enqRemindOn=" & remind & _
                        "" & _
                        ",enqNextFupDate='" & tmpNextFupDate & "' " & _
                        ",enqNextFupTime='" & tmpNextFupTime & "' " & _
                        ",enqNextFupRemarks='" & Replace(tmpNextFupRemarks, "'", "''") & "'" & _
                        " WHERE enqID=" & wl_enqID
                clsDataStore.Access.UpdateStatement(tmpCmd)
            End If
            ' Keying the shared list on "Lead No" lets Find locate the enquiry. IndexOf returns -1
            ' when the lead is not listed, and then the list is left alone.
            ObjectForm.dt_followup.PrimaryKey = New DataColumn() {ObjectForm.dt_followup.Columns("Lead No")}
            Dim wdr_EEUpdate As DataRow = ObjectForm.dt_followup.Rows.Find(wl_enqID)
            Dim wi_enqIndex As Long = ObjectForm.dt_followup.Rows.IndexOf(wdr_EEUpdate)
            If wi_enqIndex <> -1 Then

                ' Mirrors the two database branches: the list gets DBNull when no follow-up
                ' remains, and the formatted strings when an earlier one takes over.
                If tmpMaxFollowupValue = 0 Then
                    With ObjectForm.dt_followup
                        .Rows(wi_enqIndex)("Lead No") = wl_enqID
                        .Rows(wi_enqIndex)("Followup Due Date") = System.DBNull.Value
                        .Rows(wi_enqIndex)("Next Followup Time") = System.DBNull.Value
                        .Rows(wi_enqIndex)("Followup Details") = tmpNextFupRemarks
                    End With
                ElseIf tmpMaxFollowupValue < wl_fupID Then
                    With ObjectForm.dt_followup
                        .Rows(wi_enqIndex)("Lead No") = wl_enqID
                        .Rows(wi_enqIndex)("Followup Due Date") = tmpNextFupDate
                        .Rows(wi_enqIndex)("Next Followup Time") = tmpNextFupTime
                        .Rows(wi_enqIndex)("Followup Details") = tmpNextFupRemarks
                    End With
                End If

            End If

            MsgBox("Followup Deleted", MsgBoxStyle.Information, "QuotationTracker")
            ' wp_TotalCount is called after the change only in edition 5.
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Validates first, then asks for confirmation. wp_DeleteFollowupDetail catches its own errors,
    ''' so this Catch covers only validation and the dialog.
    ''' </summary>
    Private Sub tsmDeleteFollowupDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDeleteFollowupDetail.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() = False Then

            ElseIf MessageBox.Show("Do you wish to delete selected Followup ?", "Delete Followup", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                wp_DeleteFollowupDetail()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns False when the follow-up grid is empty, and then flags the grid and selects the
    ''' follow-up details tab. The Exit Function paths skip the cursor reset at the end, so the
    ''' caller restores the cursor. If an exception is caught, the result stays at its default of
    ''' False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFollowUp.RowCount = 0 Then
                MsgBox("Please Select an Followup to Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdFollowUp, "No Followup found")
                utcFollowup.Tabs("FUFupDetails").Selected = True
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

#End Region
#Region "Frmlead attachment"
    Private Sub tsmViewAttachFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmViewAttachFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clearing wb_IsFTP first keeps a value left by an earlier action from carrying into
            ' wp_ViewAttachFile.
            wb_IsFTP = False
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmAddAttachFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAddAttachFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wb_IsFTP = False
            wp_AddAttachFile()

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmDeleteAttachFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDeleteAttachFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_DeleteAttachFile()

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmQuoView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmQuoView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A positive wl_QhID means a quotation is selected. Otherwise the error provider marks
            ' grdQuotation.
            If wl_QhID > 0 Then
                Call wp_GetReport()
            Else
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdQuotation, "Please select the Quotation File to view")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Chooses the report file by edition. Editions 3 and 4 use the SQL variant when lg_LicenseType
    ''' is 3 and the Access variant otherwise. Editions 5 and 7 always use SQL. Edition 6, or any
    ''' value outside 3–7, leaves ReportName unset. The Using block disposes the report form once
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub wp_GetReport()
        Dim wf_IsCheckCpReportTitle As Boolean
        Me.Cursor = Cursors.WaitCursor
        Using frmTemp As New frmReport
            Try
                frmTemp.Title = "Quotation"
                Select Case lg_Edition
                    Case 3 To 7
                        Select Case lg_Edition
                            Case 3
                                If lg_LicenseType = 3 Then
                                    frmTemp.ReportName = "Quote_Std_SQL.rpt"
                                Else
                                    frmTemp.ReportName = "Quote_Std_Access.rpt"
                                End If
                            Case 4
                                If lg_LicenseType = 3 Then
                                    frmTemp.ReportName = "Quote_Pro_SQL.rpt"
                                Else
                                    frmTemp.ReportName = "Quote_Pro_Access.rpt"
                                End If
                            Case 7
                                frmTemp.ReportName = "Quote_Pre_SQL.rpt"
                            Case 5
                                frmTemp.ReportName = "Quote_Ent_SQL.rpt"
                        End Select
                End Select

                If lg_Edition = 5 Then
                    Dim rtName As String = ""
                    Dim rtAddress As String = ""
                    Dim rtContact As String = ""
                    Dim rtTaxNo As String = ""

                    ' wf_IsCheckCpReportTitle starts False and is set True only when the team has
                    ' no entry; in that case the company-wide pRt* values are used instead. If the
                    ' lookup throws, the flag stays False and the empty strings are passed on.
                    wp_Set_ReportTitle_Team(rtName, rtAddress, rtContact, rtTaxNo, wf_IsCheckCpReportTitle)

                    If wf_IsCheckCpReportTitle = False Then
                        frmTemp.pRtName = rtName
                        frmTemp.pRtAddress = rtAddress
                        frmTemp.pRtContact = rtContact
                        frmTemp.pRtTaxNo = rtTaxNo
                    Else
                        frmTemp.pRtName = pRtName
                        frmTemp.pRtAddress = pRtAddress
                        frmTemp.pRtContact = pRtContact
                        frmTemp.pRtTaxNo = pRtTaxNo
                    End If
                Else
                    frmTemp.pRtName = pRtName
                    frmTemp.pRtAddress = pRtAddress
                    frmTemp.pRtContact = pRtContact
                    frmTemp.pRtTaxNo = pRtTaxNo
                End If
                ' Restricts the report to one quotation header; for example, wl_QhID 42 gives
                ' "{QuotationHeader.qhId}=42".
                frmTemp.SelectionFormula = "{QuotationHeader.qhId}=" & wl_QhID
                frmTemp.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try
        End Using
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Sets tID as the key of wodt_ReportTitle_Team and looks up wl_teamID. A missing team sets the
    ''' flag to True and leaves the four strings untouched. For a found team, each DBNull column
    ''' becomes an empty string. The Rows.Count check is always true once a row has been found.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_Team(ByRef rtName As String, ByRef rtAddress As String, ByRef rtContact As String, ByRef rtTaxNo As String, ByRef isCheckCpReportTitle As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim wd_rowTeam As DataRow
        Dim selIndex As Long
        Try
            wodt_ReportTitle_Team.PrimaryKey = New DataColumn() {wodt_ReportTitle_Team.Columns("tID")}
            wd_rowTeam = wodt_ReportTitle_Team.Rows.Find(wl_teamID)
            selIndex = wodt_ReportTitle_Team.Rows.IndexOf(wd_rowTeam)
            If selIndex = -1 Then
                isCheckCpReportTitle = True
            Else
                If wodt_ReportTitle_Team.Rows.Count > 0 Then
                    If IsDBNull(wd_rowTeam("tReportName")) Then
                        rtName = ""
                    Else
                        rtName = wd_rowTeam("tReportName")
                    End If
                    If IsDBNull(wd_rowTeam("tReportAddress")) Then
                        rtAddress = ""
                    Else
                        rtAddress = wd_rowTeam("tReportAddress")
                    End If
                    If IsDBNull(wd_rowTeam("tReportContact")) Then
                        rtContact = ""
                    Else
                        rtContact = wd_rowTeam("tReportContact")
                    End If
                    If IsDBNull(wd_rowTeam("tReportTaxNo")) Then
                        rtTaxNo = ""
                    Else
                        rtTaxNo = wd_rowTeam("tReportTaxNo")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads the SystemSettingsChild row with sscID 11 and copies its four text columns into the
    ''' pRt* fields used as the default report title, turning DBNull into empty strings. If no row
    ''' comes back, Rows(0) throws, the error is shown, and the fields keep their earlier values.
    ''' </summary>
    Private Sub wp_SetReportTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim wodt_ReportTitle As New DataTable
        Try
            Dim tmpCmd As String = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild " & _
                                   "WHERE sscID = " & 11
            wodt_ReportTitle = clsDataStore.Access.FillStatement(tmpCmd)

            If IsDBNull(wodt_ReportTitle.Rows(0)("sscText1")) Then
                pRtName = ""
            Else
                pRtName = wodt_ReportTitle.Rows(0)("sscText1")
            End If

            If IsDBNull(wodt_ReportTitle.Rows(0)("sscText2")) Then
                pRtAddress = ""
            Else
                pRtAddress = wodt_ReportTitle.Rows(0)("sscText2")
            End If

            If IsDBNull(wodt_ReportTitle.Rows(0)("sscText3")) Then
                pRtContact = ""
            Else
                pRtContact = wodt_ReportTitle.Rows(0)("sscText3")
            End If

            If IsDBNull(wodt_ReportTitle.Rows(0)("sscText4")) Then
                pRtTaxNo = ""
            Else
                pRtTaxNo = wodt_ReportTitle.Rows(0)("sscText4")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Deletes the attachment record, then the stored file, then the local row. The file name is
    ''' read from the row before Remove. wp_DeleteDMS catches its own errors, so a failed file
    ''' delete still lets the local row be removed.
    ''' </summary>
    Private Sub wp_DeleteAttachFile()
        Dim wl_EAID As Long
        Dim wdr_FAttach As DataRow
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select a record to delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                wl_EAID = grdAttachment.CurrentRow.Cells("eaID").Value
                wdr_FAttach = wodt_FollowUpAttachment.Rows.Find(wl_EAID)
                Dim wstr_QueryString As String = "DELETE FROM EnquiryAttachment WHERE eaID = " & wdr_FAttach("eaID")
                clsDataStore.Access.DeleteStatement(wstr_QueryString)
                Call wp_DeleteDMS(wdr_FAttach("eafilename").ToString)
                wodt_FollowUpAttachment.Rows.Remove(wdr_FAttach)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Try

            ' The file is identified by the Lead module, the current enquiry id and the file name
            ' together.
            wo_cpAttachment.DeleteFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each toolbar and context menu gets its own ClsToolbarRenderer. This has to follow
    ''' InitializeComponent, because that is where the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer
        cmsFTP.Renderer = New ClsToolbarRenderer
        cmsQuotation.Renderer = New ClsToolbarRenderer
        ContextMenuAttachment.Renderer = New ClsToolbarRenderer
        ContextMenuFollowupDetail.Renderer = New ClsToolbarRenderer
        cmsProduct.Renderer = New ClsToolbarRenderer
        cmsContacts.Renderer = New ClsToolbarRenderer
    End Sub

    ''' <summary>
    ''' Keeps one quotation window per calling context in ObjectForm. The first click creates it,
    ''' sets the MDI parent and CallingMenu, and shows it; later clicks focus and maximize the
    ''' existing window. A pCallingFrm value not listed here does nothing.
    ''' </summary>
    Private Sub tsmQuoAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmQuoAdd.Click
        Try
            Dim tmpCallingFrm As String = pCallingFrm
            Select Case tmpCallingFrm
                Case "My"
                    If IsNothing(ObjectForm.ObjfrmMy_Quotation) Then
                        ObjectForm.ObjfrmMy_Quotation = New frmQuotation
                        ObjectForm.ObjfrmMy_Quotation.MdiParent = ow_Main
                        ObjectForm.ObjfrmMy_Quotation.CallingMenu = frmQuotation.CallingMenuList.My
                        ObjectForm.ObjfrmMy_Quotation.Show()
                    Else
                        ObjectForm.ObjfrmMy_Quotation.Focus()
                        ObjectForm.ObjfrmMy_Quotation.WindowState = FormWindowState.Maximized
                    End If

                Case "Coordinator"
                    If IsNothing(ObjectForm.go_FrmQuotation_Coordinator) Then
                        ObjectForm.go_FrmQuotation_Coordinator = New frmQuotation
                        ObjectForm.go_FrmQuotation_Coordinator.MdiParent = ow_Main
                        ObjectForm.go_FrmQuotation_Coordinator.CallingMenu = frmQuotation.CallingMenuList.Coordinator
                        ObjectForm.go_FrmQuotation_Coordinator.Show()
                    Else
                        ObjectForm.go_FrmQuotation_Coordinator.Focus()
                        ObjectForm.go_FrmQuotation_Coordinator.WindowState = FormWindowState.Maximized
                    End If


                Case "Team"
                    If IsNothing(ObjectForm.go_FrmQuotation_Team) Then
                        ObjectForm.go_FrmQuotation_Team = New frmQuotation
                        ObjectForm.go_FrmQuotation_Team.MdiParent = ow_Main
                        ObjectForm.go_FrmQuotation_Team.CallingMenu = frmQuotation.CallingMenuList.Team
                        ObjectForm.go_FrmQuotation_Team.Show()
                    Else
                        ObjectForm.go_FrmQuotation_Team.Focus()
                        ObjectForm.go_FrmQuotation_Team.WindowState = FormWindowState.Maximized
                    End If


                Case "Organization"
                    If IsNothing(ObjectForm.ObjfrmOrg_Quotation) Then
                        ObjectForm.ObjfrmOrg_Quotation = New frmQuotation
                        ObjectForm.ObjfrmOrg_Quotation.MdiParent = ow_Main
                        ObjectForm.ObjfrmOrg_Quotation.CallingMenu = frmQuotation.CallingMenuList.Organization
                        ObjectForm.ObjfrmOrg_Quotation.Show()
                    Else
                        ObjectForm.ObjfrmOrg_Quotation.Focus()
                        ObjectForm.ObjfrmOrg_Quotation.WindowState = FormWindowState.Maximized
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
