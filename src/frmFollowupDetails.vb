Imports System.ComponentModel
Imports QuotationTracker.clsDataStore
''' <summary>
''' Form for recording a new follow-up against one enquiry or changing an existing one, with that
''' enquiry's earlier follow-ups listed in a grid. The caller sets pEnquiryID, pLeadDate, pName and
''' dt_FollowUpDeatil before showing it, plus SetEditMode and SetFollowupID when editing. wp_Save
''' sends the work to wp_Add or wp_Edit. Each of those writes the FollowUp row and, where needed,
''' the Enquiry row inside one transaction. It then copies the new next-follow-up values into the
''' shared dt_followup table.
''' </summary>
Public Class frmFollowupDetails
    Implements ITransaction

#Region "Private Declarations"

    Private wl_enqId As String
    ''' <summary>
    ''' In-memory follow-up rows supplied by the caller through dt_FollowUpDeatil. wp_Edit and
    ''' wp_Retrieve look rows up with Rows.Find(wl_FollowupID), so this table needs a primary key on
    ''' the follow-up ID column. wp_Add appends the row it inserts.
    ''' </summary>
    Private dt_FollowUpDetail, dt_FollowUpAttachment As DataTable
    ''' <summary>
    ''' When True, wp_Save routes to wp_Edit, and the Load handler fills the controls from the row
    ''' chosen by wl_FollowupID. When False, wp_Save routes to wp_Add.
    ''' </summary>
    Private wb_EditMode As Boolean
    ''' <summary>
    ''' Key of the follow-up row being edited. It is matched against the primary key of
    ''' dt_FollowUpDetail, not against a row index.
    ''' </summary>
    Private wl_FollowupID As Long
    ''' <summary>
    ''' Set by wp_Add when the saved follow-up asks for a reminder. wp_Save reads it afterwards to
    ''' decide whether to rebuild the main form's reminder timer.
    ''' </summary>
    Private bl_ResetTimer As Boolean = False
    ''' <summary>
    ''' Raised by wp_SetCboType after it appends an inactive follow-up type to the type combo's data
    ''' source. wp_Clear then reloads the lists and lowers it.
    ''' </summary>
    Private wb_Reload_Type As Boolean = False
    ''' <summary>
    ''' Scratch value written by wf_SetReminder. It holds the follow-up time or date shifted back by
    ''' the chosen lead time.
    ''' </summary>
    Private ld_RemindTime As Date
    ''' <summary>
    ''' Becomes True at the end of wp_Save, and callers read it through the RemoveRow property.
    ''' </summary>
    Private lb_RemoveRow As Boolean = False
    ''' <summary>
    ''' Becomes True only after wp_Add commits its transaction. wp_Add's error handler uses it to
    ''' choose between rolling back and leaving the committed work alone. wp_Save uses it to stop
    ''' before touching the reminder timer when the add failed.
    ''' </summary>
    Private wb_AddSaved As Boolean = False
    ''' <summary>
    ''' Enquiry the follow-ups belong to. It filters the history grid query and supplies the enqID
    ''' in the INSERT and UPDATE statements. The closing handler resets it to 0.
    ''' </summary>
    Private wl_EnquiryID As Long
    Private ws_Name As String
    ''' <summary>
    ''' Tag of the form that opened this one. wp_Save reconfigures the reminder timer only when this
    ''' equals "My".
    ''' </summary>
    Private ws_callingfrm As String
    ''' <summary>
    ''' Earliest date either date picker accepts, applied in wp_setMaxDate.
    ''' </summary>
    Private wdt_LeadDate As Date
#End Region

#Region "Public Property"
    ''' <summary>
    ''' Caption text shown in lblTitleName when the form loads.
    ''' </summary>
    Public Property pName() As String
        Get
            Return ws_Name
        End Get
        Set(ByVal value As String)
            ws_Name = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because the Load handler uses it for the history grid
    ''' query. Edit mode only retrieves the row when this is greater than 0.
    ''' </summary>
    Public Property pEnquiryID() As Long
        Get
            Return wl_EnquiryID
        End Get
        Set(ByVal value As Long)
            wl_EnquiryID = value
        End Set
    End Property
    ''' <summary>
    ''' Compared with the literal "My" in wp_Save to decide whether the reminder timer on frmMain is
    ''' recalculated.
    ''' </summary>
    Public Property pCallingFrm() As String
        Get
            Return ws_callingfrm
        End Get
        Set(ByVal value As String)
            ws_callingfrm = value
        End Set
    End Property
    ''' <summary>
    ''' Read by wp_setMaxDate as the MinDate of both date pickers, so it must be assigned before
    ''' Load.
    ''' </summary>
    Public Property pLeadDate() As Date
        Get
            Return wdt_LeadDate
        End Get
        Set(ByVal value As Date)
            wdt_LeadDate = value
        End Set
    End Property
    ''' <summary>
    ''' Second name for the same field as dt_FollowUpDetail. Assigning through this property
    ''' replaces the table that wp_Add, wp_Edit and wp_Retrieve all work on.
    ''' </summary>
    Public Property dt_FollowUpDeatil As DataTable
        Get
            Return dt_FollowUpDetail
        End Get
        Set(ByVal value As DataTable)
            dt_FollowUpDetail = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses between the add path and the edit path. Set it before the form loads, because the
    ''' Load handler reads it once.
    ''' </summary>
    Public Property SetEditMode As Boolean
        Get
            Return wb_EditMode
        End Get
        Set(ByVal value As Boolean)
            wb_EditMode = value
        End Set
    End Property

    ''' <summary>
    ''' Primary-key value of the follow-up to show and edit. It is only used when SetEditMode is
    ''' True.
    ''' </summary>
    Public Property SetFollowupID() As Long
        Get
            Return wl_FollowupID
        End Get
        Set(ByVal value As Long)
            wl_FollowupID = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes lb_RemoveRow, which wp_Save sets to True once a save attempt has run to the end.
    ''' </summary>
    Public Property RemoveRow As Boolean
        Get
            Return lb_RemoveRow
        End Get
        Set(ByVal value As Boolean)
            lb_RemoveRow = value
        End Set
    End Property

#End Region


#Region "Implemented Methods"

    'Name          :   wf_Isvalid
    'Type          :   Public Function
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Checks all the values before saving
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' The only check is on the follow-up type. A blank type box passes, because an empty
        ' SelectedValue compares equal to 0 only when the text is also empty.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectedValue is Nothing or 0 when typed text matches no list item. In that case the
            ' text is free typing that cannot be saved as an ID. For example, typing "Visit" when
            ' no such item exists flags the combo and returns False.
            If cboFupType.SelectedValue = 0 And cboFupType.Text <> "" Then
                errFupDetails.SetError(cboFupType, "Please select FollowUp Type from list")
                cboFupType.Focus()
                Return False
            Else
                ' Clears an error icon left over from an earlier failed check.
                errFupDetails.SetError(cboFupType, "")
            End If
            Return True
        Catch ex As Exception
            ' If an exception occurs, the message is shown and the function falls through to End
            ' Function. Its Boolean result is then False by default, so no save follows.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    'Name          :   wp_Add
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Adds a new row in the followup table and saves it along with the enquiry's next followup
    Public Sub wp_Add() Implements ITransaction.wp_Add
        ' Built from the schema of dt_FollowUpDetail, so that table must already contain every
        ' column assigned below, including fupID, enqID, empID and empName.
        Dim drNewRow As DataRow = dt_FollowUpDetail.NewRow
        Dim ls_RemindMeOn As String
        Dim ld_FupTime As Date
        Dim ld_NextFupTime As Date
        Dim ll_NewID As Long

        ' One transaction object covers both the FollowUp insert and the Enquiry update. Either
        ' both are committed or the error handler rolls both back.
        Dim lo_Transaction As New QuotationTracker.clsDataStore.Access.Transaction
        Try
            wb_AddSaved = False
            ' Strips the date and the seconds from the time picker. ToShortTimeString, then CDate,
            ' then FormatDateTime produces a short-time string that converts back to a Date. For
            ' example, 14:35:20 becomes 14:35 with no meaningful date part.
            ld_FupTime = (FormatDateTime(CDate(dtpFupTime.Value.ToShortTimeString), DateFormat.ShortTime))
            ld_NextFupTime = (FormatDateTime(CDate(dtpNextFupTime.Value.ToShortTimeString), DateFormat.ShortTime))

            ' Dates are kept as "yyyy/MM/dd" text so the same string can be written straight into
            ' the SQL literal further down.
            drNewRow.Item("fupDate") = Format(dtpFupDate.Value.Date, "yyyy/MM/dd")
            drNewRow.Item("fupTime") = FormatDateTime(CDate(dtpFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
            ' An empty type selection is stored as 0, matching the 0 that wp_SetCboType treats as
            ' "no type".
            drNewRow.Item("fupType_usrcID") = IIf(IsNothing(cboFupType.SelectedValue), 0, cboFupType.SelectedValue)
            drNewRow.Item("fupType_name") = cboFupType.Text
            drNewRow.Item("fupRemarks") = Trim(txtFupRemarks.Text)

            drNewRow.Item("fupNextDate") = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
            drNewRow.Item("fupNextTime") = FormatDateTime(CDate(dtpNextFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
            drNewRow.Item("fupNextRemarks") = Trim(txtNextFupRemarks.Text)
            ' The global gs_nextfupdate receives the next follow-up date with its time cut to
            ' midnight, for use elsewhere in the program.
            gs_nextfupdate = CDate(Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd"))

            drNewRow.Item("enqIsReminderNeeded") = chkRemindme.Checked
            ' With the reminder box unchecked, the remind-before ID is forced to 0 whatever the
            ' combo still shows.
            If chkRemindme.Checked = False Then
                drNewRow.Item("enqRemindBefore_syscID") = 0
            Else
                drNewRow.Item("enqRemindBefore_syscID") = IIf(IsNothing(cboRemindBefore.SelectedValue), 0, cboRemindBefore.SelectedValue)
            End If
            ' wf_SetReminder returns a Nullable that is empty when no reminder is wanted.
            ' IsNothing on that empty value is True, so enqRemindOn becomes DBNull. The function
            ' is called a second time to fetch the value, and that call recomputes it from the
            ' same controls.
            If Not IsNothing(wf_SetReminder) Then
                drNewRow.Item("enqRemindOn") = wf_SetReminder()
            Else
                drNewRow.Item("enqRemindOn") = DBNull.Value
            End If
            drNewRow.Item("empID") = gl_EmpID
            drNewRow.Item("empName") = gs_EmployeeName

            ' The row joins the in-memory table before any database work. If a later step throws,
            ' the error handler removes it again so the table does not show an unsaved follow-up.
            dt_FollowUpDetail.Rows.Add(drNewRow)
            ' The transaction starts only after the in-memory row is complete, so a failure while
            ' filling the row never opens a database transaction.
            lo_Transaction.BeginTransaction()
            ' InsertStatement returns the identity of the new FollowUp row, which is written back
            ' as fupID. Single quotes in both remark fields are doubled so the text stays inside
            ' its SQL literal; for example, don't becomes don''t.
            ll_NewID = lo_Transaction.InsertStatement("INSERT INTO FollowUp(enqID,empID, " & _
                                 " fupDate,fupTime,fupType_usrcID,fupRemarks,fupNextDate, fupNextTime,fupNextRemarks) " & _
                                 "VALUES(" & wl_EnquiryID & "," & gl_EmpID & ",'" & Format(drNewRow.Item("fupDate"), "yyyy/MM/dd") & "','" & _
                                 FormatDateTime(CDate(ld_FupTime.ToShortTimeString()), DateFormat.ShortTime) & "'," & _
                                 IIf(IsDBNull(drNewRow.Item("fupType_usrcID")), 0, drNewRow.Item("fupType_usrcID") & ",'" & _
                                     CStr(drNewRow.Item("fupRemarks")).Replace("'", "''") & "','" & Format(drNewRow.Item("fupNextDate"), "yyyy/MM/dd") & "','" & _
                                     FormatDateTime(CDate(ld_NextFupTime.ToShortTimeString()), DateFormat.ShortTime) & "','" & _
                                     CStr(drNewRow.Item("fupNextRemarks")).Replace("'", "''") & "')"))

            ' Copies the database-assigned key and the enquiry ID into the in-memory row. Later
            ' edits can then find it by fupID, and it carries the same enqID as the stored record.
            drNewRow.Item("fupID") = ll_NewID
            drNewRow.Item("enqID") = wl_EnquiryID

            ' ls_RemindMeOn holds either the bare SQL keyword Null or a quoted "yyyy-MM-dd
            ' short-time" literal, so the UPDATE can splice it in with no extra quoting.
            If IsDBNull(drNewRow.Item("enqRemindOn")) Then
                ls_RemindMeOn = "Null"
            Else
                ls_RemindMeOn = "'" & Format(drNewRow.Item("enqRemindOn"), "yyyy-MM-dd") & " " & _
                                 FormatDateTime(CDate(drNewRow.Item("enqRemindOn")), DateFormat.ShortTime) & "'"
            End If

            ' Copies this follow-up's reminder settings and next date and time onto the parent
            ' Enquiry row. The enquiry then always reflects the newest follow-up.
            ' enqNextFupRemarks is filled from the current remarks box, txtFupRemarks.
            lo_Transaction.UpdateStatement("UPDATE Enquiry" & _
                                 " SET " & _
                                 " enqIsReminderNeeded =" & _
                                    IIf(drNewRow.Item("enqIsReminderNeeded") = True, 1, 0) & _
                                 ",enqRemindBefore_syscID=" & _
                                    IIf(IsDBNull(drNewRow.Item("enqRemindBefore_syscID")), 0, drNewRow.Item("enqRemindBefore_syscID")) & _
                                 ",enqRemindOn=" & ls_RemindMeOn & _
                                 ",enqNextFupDate='" & Format(drNewRow.Item("fupNextDate"), "yyyy/MM/dd") & "'" & _
                                 ",enqNextFupTime='" & FormatDateTime(CDate(ld_NextFupTime.ToShortTimeString()), DateFormat.ShortTime) & "'" & _
                                 ",enqNextFupRemarks= '" & Trim(txtFupRemarks.Text.Replace("'", "''")) & "'" & _
                                 " WHERE enqID=" & wl_EnquiryID)

            ' Requests a rebuild of the reminder timer only when a reminder was asked for. The
            ' flag is read by wp_Save after this method returns.
            If Not IsDBNull(drNewRow.Item("enqIsReminderNeeded")) Then
                If drNewRow.Item("enqIsReminderNeeded") = True Then
                    bl_ResetTimer = True
                End If
            End If

            ' wb_AddSaved becomes True only after the commit succeeds. A failure from here on, for
            ' example in the dt_followup update or in Me.Close, therefore skips the rollback and
            ' keeps the committed data.
            lo_Transaction.CommitTransaction()
            wb_AddSaved = True

            ' Keys the shared dt_followup table on "Lead No" so Rows.Find can locate this
            ' enquiry's summary row by its enquiry ID.
            dt_followup.PrimaryKey = New DataColumn() {dt_followup.Columns("Lead No")}
            ' Find returns Nothing when the enquiry is not listed. IndexOf then yields -1 and the
            ' summary table is left unchanged.
            Dim dr As DataRow = dt_followup.Rows.Find(wl_EnquiryID)
            Dim index As Long = dt_followup.Rows.IndexOf(dr)
            If index = -1 Then
            Else
                ' Puts the new due date, time and remarks into the summary row, so the list behind
                ' dt_followup shows them without a fresh query.
                With dt_followup
                    .Rows(index)("Lead No") = wl_EnquiryID
                    .Rows(index)("Followup Due Date") = dtpNextFupDate.Value.Date
                    .Rows(index)("Next Followup Time") = dtpNextFupTime.Value.ToShortTimeString
                    .Rows(index)("Followup Details") = Trim(txtFupRemarks.Text)
                End With
            End If
            ' The form closes before the confirmation appears, so the message box shows after the
            ' dialog has gone.
            Me.Close()
            MsgBox("Followup Saved", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            ' Rolls back only when the commit was not reached. A row that never made it into the
            ' table is still Detached, so the RowState check avoids removing a row the collection
            ' does not hold.
            If Not wb_AddSaved Then
                If drNewRow.RowState <> DataRowState.Detached Then dt_FollowUpDetail.Rows.Remove(drNewRow)
                lo_Transaction.RollbackTransaction()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_Clear
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Reloads the type and reminder lists only when wp_SetCboType had to append an inactive
        ' type. The combos then go back to the active-only list.
        Me.Cursor = Cursors.WaitCursor
        Try
            If wb_Reload_Type = True Then
                wp_Fill()
                wb_Reload_Type = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Name          :   wp_Delete
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    'Name          :   wp_Edit
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        ' The transaction object is created up front so the error handler can roll back whatever
        ' was started.
        Dim lo_Transaction As New QuotationTracker.clsDataStore.Access.Transaction
        Dim drEditRow As DataRow
        Dim ls_RemindMeOn As String
        Dim ld_RemindOn As Nullable(Of Date)
        Dim ll_RemindBefore As Long
        Dim ld_FupTime As Date
        Dim ld_NextFupTime As Date
        Dim ll_EnquiryID As Long
        Dim ll_MaxID As Long
        Dim ll_Row As Long
        Try
            'Get the details of current record to be edited
            drEditRow = dt_FollowUpDeatil.Rows.Find(wl_FollowupID)
            ' Starts as an empty string and is replaced below with either a quoted date-time or
            ' NULL.
            ls_RemindMeOn = String.Empty

            ' The database transaction opens before the in-memory row is changed.
            lo_Transaction.BeginTransaction()
            ' The row position is needed because the With block and the assignments inside it
            ' address the row through Rows(ll_Row) rather than through drEditRow. Both refer to
            ' the same row.
            ll_Row = dt_FollowUpDetail.Rows.IndexOf(drEditRow)
            With dt_FollowUpDetail.Rows(ll_Row)
                ' The edited date is stored with dashes, while the next date below uses slashes.
                ' Both are read back through Format when the SQL is built.
                .Item("fupDate") = Format(dtpFupDate.Value.Date, "yyyy-MM-dd")
                .Item("fupTime") = FormatDateTime(CDate(dtpFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
                ' Clearing the type combo stores 0 and an empty name, the same "no type"
                ' convention that wp_Add and wp_SetCboType use.
                If IsNothing(cboFupType.SelectedValue) = True Then
                    dt_FollowUpDetail.Rows(ll_Row).Item("fupType_usrcID") = 0
                    dt_FollowUpDetail.Rows(ll_Row).Item("fuptype_name") = ""
                Else
                    dt_FollowUpDetail.Rows(ll_Row).Item("fupType_usrcID") = cboFupType.SelectedValue
                    dt_FollowUpDetail.Rows(ll_Row).Item("fuptype_name") = cboFupType.Text
                End If
                dt_FollowUpDetail.Rows(ll_Row).Item("fupRemarks") = Trim(txtFupRemarks.Text)

                .Item("fupNextDate") = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
                .Item("fupNextTime") = FormatDateTime(CDate(dtpNextFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
                dt_FollowUpDetail.Rows(ll_Row).Item("fupNextRemarks") = Trim(txtNextFupRemarks.Text)
                ' Updates the same global next-follow-up date as wp_Add, with the time of day
                ' dropped.
                gs_nextfupdate = CDate(Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd"))

                ' The reminder checkbox is hidden in edit mode. Its value is the one wp_Retrieve
                ' loaded from the row.
                dt_FollowUpDetail.Rows(ll_Row).Item("enqIsReminderNeeded") = chkRemindme.Checked
            End With
            'update enquiry table 
            ll_RemindBefore = IIf(IsNothing(cboRemindBefore.SelectedValue), 0, cboRemindBefore.SelectedValue)
            If Not IsNothing(wf_SetReminder) Then
                ld_RemindOn = wf_SetReminder()
                ls_RemindMeOn = "'" & Format(ld_RemindOn, "yyyy-MM-dd") & " " & _
                                 FormatDateTime(ld_RemindOn, DateFormat.ShortTime) & "'"
            Else
                ld_RemindOn = Nothing
                If IsNothing(ld_RemindOn) Then
                    ls_RemindMeOn = "NULL"
                End If
            End If

            ' Reads the stored times back from the row that was just updated and keeps only hours
            ' and minutes. For example, 09:05:40 becomes 09:05.
            ld_FupTime = Format(CDate(drEditRow.Item("fupTime")), "HH:mm")
            ld_NextFupTime = Format(CDate(drEditRow.Item("fupNextTime")), "HH:mm")
            ' The enquiry ID comes from the edited row, not from pEnquiryID, so the Enquiry update
            ' targets the follow-up's own parent.
            ll_EnquiryID = drEditRow.Item("enqid")

            ' Rewrites every editable column of this follow-up, matched on fupid, with the values
            ' just copied into the in-memory row. Remarks have their quotes doubled as in wp_Add.
            lo_Transaction.UpdateStatement("UPDATE Followup" & _
                                  " SET enqid=" & drEditRow.Item("enqid") & _
                                  ",fupdate='" & Format(drEditRow.Item("fupDate"), "yyyy-MM-dd") & "'" & _
                                  ",fuptime='" & FormatDateTime(CDate(ld_FupTime.ToShortTimeString()), DateFormat.ShortTime) & "'" & _
                                  ",fuptype_usrcid=" & _
                                    IIf(IsDBNull(drEditRow.Item("fupType_usrcID")), 0, drEditRow.Item("fupType_usrcID")) & _
                                  ",fupRemarks='" & CStr(drEditRow.Item("fupRemarks")).Replace("'", "''") & "'" & _
                                  ",fupNextDate='" & Format(drEditRow.Item("fupNextDate"), "yyyy/MM/dd") & "'" & _
                                  ",fupNextTime='" & FormatDateTime(CDate(ld_NextFupTime.ToShortTimeString()), DateFormat.ShortTime) & "'" & _
                                  ",fupNextRemarks='" & CStr(drEditRow.Item("fupNextRemarks")).Replace("'", "''") & "'" & _
                                  " WHERE fupid=" & drEditRow.Item("fupid"))
            ' The follow-up with the highest ID for an enquiry is treated as its latest one. For
            ' example, with follow-ups 10, 11 and 12, editing 12 updates the Enquiry's next
            ' follow-up, while editing 11 leaves the Enquiry as it was.
            ll_MaxID = lo_Transaction.GetSingleValue("SELECT MAX(fupID) From FollowUp WHERE enqID=" & drEditRow.Item("enqid"))
            If ll_MaxID = drEditRow.Item("fupID") Then
                ' Only the latest follow-up may overwrite the enquiry's next date, time and
                ' remarks. Otherwise editing an old entry would move the enquiry's schedule
                ' backwards.
                lo_Transaction.UpdateStatement("UPDATE Enquiry" & _
                            " SET enqNextFupDate='" & _
                            IIf(IsDBNull(drEditRow.Item("fupnextdate")), "", Format(drEditRow.Item("fupNextDate"), "yyyy/MM/dd")) & "'" & _
                            ",enqNextFupTime='" & FormatDateTime(CDate(ld_NextFupTime.ToShortTimeString()), DateFormat.ShortTime) & "'" & _
                            ",enqNextFupRemarks='" & CStr(drEditRow.Item("fupRemarks")).Replace("'", "''") & "'" & _
                            " WHERE enqID=" & drEditRow.Item("enqid"))
            End If

            ' The summary table follows the same rule, so its row changes only when the edited
            ' follow-up is the enquiry's latest.
            If ll_MaxID = drEditRow.Item("fupID") Then
                dt_followup.PrimaryKey = New DataColumn() {dt_followup.Columns("Lead No")}
                ' Re-points wl_EnquiryID at the row's own enquiry so the Find below looks up the
                ' right summary row.
                wl_EnquiryID = ll_EnquiryID
                Dim dr As DataRow = dt_followup.Rows.Find(wl_EnquiryID)
                Dim index As Long = dt_followup.Rows.IndexOf(dr)
                If index = -1 Then
                Else
                    With dt_followup
                        .Rows(index)("Lead No") = wl_EnquiryID
                        .Rows(index)("Followup Due Date") = dtpNextFupDate.Value.Date
                        .Rows(index)("Next Followup Time") = dtpNextFupTime.Value.ToShortTimeString
                        .Rows(index)("Followup Details") = Trim(txtFupRemarks.Text)
                    End With
                End If
            End If

            ' Commit happens after the in-memory summary row has been updated, and both database
            ' statements are committed together.
            lo_Transaction.CommitTransaction()
            Me.Close()
            MsgBox("Followup Saved", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            ' Any failure, including a follow-up ID not found in the table, undoes both UPDATE
            ' statements.
            lo_Transaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_Fill
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Loads only active follow-up types, the children of the FollowupType parent, sorted
            ' by name. The active flag literal comes from ClsValueParser.BooleanValue.
            Dim ls_ActiveType As String = "SELECT usrcID, usrcName" & _
                                    " from usrChild" & _
                                    " Where" & _
                                    " usrpID =" & eUsrParent.FollowupType & "" & _
                                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                                    " ORDER BY usrcName ASC"

            ' DataSource is assigned before DisplayMember and ValueMember, and SelectedValue later
            ' resolves against usrcID. wp_SetCboType also relies on this source being a DataTable.
            cboFupType.DataSource = Access.FillStatement(ls_ActiveType)
            cboFupType.DisplayMember = "usrcName"
            cboFupType.ValueMember = "usrcID"

            ' Binding selects the first item automatically. Stepping to index 0 and then to -1
            ' leaves the combo blank, so no type is recorded unless the user picks one.
            If cboFupType.Items.Count > 0 Then
                cboFupType.SelectedIndex = 0
                cboFupType.SelectedIndex = -1
            End If
            ' Fills the reminder list here so wp_Clear, which calls wp_Fill, also restores it.
            wp_FillRemindMe()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_Retrieve
    'Type          :   Public Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Displays corresponding values of the followup from the followup table to the controls 
    '                   in the Followup tab
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' Looks up the follow-up by primary key. If it is missing, the row is Nothing, the
            ' next line throws, and the error handler only shows the message, leaving the controls
            ' at their defaults.
            Dim drFollowups As DataRow = dt_FollowUpDeatil.Rows.Find(wl_FollowupID)
            '--- Assigning Values ---
            '--- tabFollowup ---
            dtpFupDate.Text = drFollowups.Item("fupDate")
            ' The stored time string is parsed into a full Date. Only its time of day matters to
            ' the time picker.
            dtpFupTime.Value = Date.Parse(drFollowups.Item("fupTime"))
            ' Selects the stored type. If that type is no longer active, it is temporarily added
            ' to the list so it can still be shown.
            wp_SetCboType(drFollowups.Item("fupType_usrcID"))

            txtFupRemarks.Text = drFollowups.Item("fupRemarks")

            ' The date pickers already have the MinDate and MaxDate set by wp_setMaxDate. A stored
            ' date outside that range raises an exception, which is reported here.
            dtpNextFupDate.Value = drFollowups.Item("fupNextDate")
            dtpNextFupTime.Value = Date.Parse(drFollowups.Item("fupNextTime"))
            txtNextFupRemarks.Text = drFollowups.Item("fupNextRemarks")

            ' Restores the reminder flag and lead time. wf_SetReminder in wp_Edit works from these
            ' restored values, because the reminder controls are hidden in edit mode.
            chkRemindme.Checked = drFollowups.Item("enqIsReminderNeeded")
            cboRemindBefore.SelectedValue = drFollowups.Item("enqRemindBefore_syscID")

            ' Only when lg_Edition is 5 does the History tab caption show the number of
            ' follow-ups.
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "General"

    'Name          :   wp_Fill_GridFollowUp
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Fill data into grid
    Private Sub wp_Fill_GridFollowUp()
        ' Lists every follow-up already recorded for wl_EnquiryID in the history grid.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_ProjectDetailsQuery As String
            ' Selects exactly six columns: ID, enquiry ID, date, time, type name and remarks.
            ' wp_AddTableStyle_Fup styles them by position 0 to 5, so their order and count must
            ' stay as they are. The LEFT JOIN to usrChild keeps follow-ups whose type is 0, with
            ' an empty type name.
            ls_ProjectDetailsQuery = "SELECT Followup.fupID AS fupid, Followup.enqID AS enqid, Followup.fupDate AS fupdate," & _
                                     ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS fupTime, " & _
                                     "usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks " & _
                                     " FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                     " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID " & _
                                     " WHERE Followup.enqID =" & wl_EnquiryID

            grdFollowup.DataSource = Access.FillStatement(ls_ProjectDetailsQuery)
            ' Clears the row that binding selects automatically, so the history opens with nothing
            ' highlighted.
            grdFollowup.ClearSelection()
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Name          :   wp_SetCboType
    'Type          :   Private subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Set values of the combobox to the given Id
    Private Sub wp_SetCboType(ByVal TypeId As Long)
        ' Makes the type combo show TypeId even when that type is inactive, by appending it to the
        ' combo's DataTable for this session.
        Me.Cursor = Cursors.WaitCursor
        Dim drNewRow As DataRow
        Dim ldt_FupType As DataTable
        Dim ls_Query As String
        Dim ls_Type As String

        Try
            ' A TypeId of 0 means no type was chosen, so the selection is cleared.
            If TypeId = 0 Then
                cboFupType.SelectedValue = -1
            Else
                cboFupType.SelectedValue = TypeId
                ' SelectedIndex stays -1 when TypeId is not among the active types that wp_Fill
                ' loaded. For example, a type deactivated after the follow-up was saved.
                If cboFupType.SelectedIndex = -1 Then
                    ' The appended row goes into the DataTable that wp_Fill bound. Its name is
                    ' fetched from usrChild by ID so the combo can display it.
                    ldt_FupType = CType(cboFupType.DataSource, DataTable)
                    drNewRow = ldt_FupType.NewRow

                    ls_Query = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeId
                    ls_Type = Access.GetSingleValue(ls_Query)

                    drNewRow("usrcID") = TypeId
                    drNewRow("usrcName") = ls_Type
                    ldt_FupType.Rows.Add(drNewRow)

                    cboFupType.SelectedValue = TypeId
                    ' Marks the list as no longer active-only, so wp_Clear knows to reload it.
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Name          :   wp_CheckRightsOnLoad    
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   To check Edit buttons control
    Private Sub wp_CheckRightsOnLoad()
        Try
            Dim ls_Query As String
            Dim lb_rights As Boolean

            ' Reads the current profile's prCanView right for module 1. The result switches the
            ' add-type button on or off.
            ls_Query = "SELECT prCanView FROM ProfileRights " & _
                       "WHERE modID = " & 1 & _
                       " AND profID = " & gl_ProfileID

            ' The single value is converted to Boolean. A stored false, or a zero, disables the
            ' button.
            lb_rights = Access.GetSingleValue(ls_Query)
            If lb_rights = True Then
                btnAddFollowupType.Enabled = True
            Else
                btnAddFollowupType.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Control Events"

    'Event        :   frmFollowupDetails_KeyDown
    'Type         :   KeyDown
    'Parameters   :  
    'Returns      :   
    'Purpose      :   
    Private Sub frmFollowupDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape asks before closing. Ctrl+S runs the same validate-then-save path as the Save
        ' button, but only when that button is enabled and visible.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' MsgBox returns a MsgBoxResult, which is held as a Long here and compared with vbYes.
            Dim ls_Message As Long
            If e.KeyValue = Keys.Escape Then
                ls_Message = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ls_Message = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' e.KeyData carries the modifier keys, so only Ctrl+S exactly matches.
                ' Ctrl+Shift+S does not.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            If wf_Isvalid() = True Then
                                wp_Save()
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    'Event        :   frmFollowupDetails_Load
    'Type         :   Form Load
    'Parameters   :   ByVal sender As System.Object, ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   Initialise form
    Private Sub frmFollowupDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup order matters. The grid must be filled before wp_AddTableStyle_Fup styles its
        ' columns by index. The combos must be filled before wp_Retrieve selects values in them.
        ' The date limits must be set before wp_Retrieve assigns dates.
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            ' Enables or disables the add-type button from the profile rights before anything else
            ' is loaded.
            wp_CheckRightsOnLoad()
            lblTitleName.Text = pName
            wp_Fill()
            wp_Fill_GridFollowUp()
            wp_AddTableStyle_Fup()
            wp_setMaxDate()
            wp_SetControlEdition()
            wp_SetRemarkLength()
            ' Edit mode loads the stored follow-up only when an enquiry ID was supplied. In edit
            ' mode with enquiry 0, the controls stay empty and the title is not set.
            If wb_EditMode = True Then
                If wl_EnquiryID > 0 Then
                    wp_Retrieve()
                    ' The next date and time stay editable in edit mode, while the reminder
                    ' controls are hidden. A reminder can therefore only be set when a follow-up
                    ' is first added.
                    dtpNextFupDate.Enabled = True
                    dtpNextFupTime.Enabled = True
                    chkRemindme.Visible = False
                    cboRemindBefore.Visible = False
                    lblBefore.Visible = False
                    Me.Text = "Modify Follow Up"
                End If
            Else
                Me.Text = "New Follow Up"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally restores the cursor even when a step throws.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


    'Event        :   wp_AddTableStyle_Fup
    'Type         :  Sub
    'Parameters   :  
    'Returns      :   
    'Purpose      :   
    Private Sub wp_AddTableStyle_Fup()
        ' Styles the grid columns by position, matching the six columns selected in
        ' wp_Fill_GridFollowUp. The two ID columns are hidden.
        Me.Cursor = Cursors.WaitCursor
        Try
            With grdFollowup
                .ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Date"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The time column is hidden when lg_Edition is 1, 2 or 3, the same editions whose
                ' time pickers wp_SetControlEdition hides.
                Select Case lg_Edition
                    Case 1, 2, 3
                        .Columns(3).Visible = False
                    Case Else
                        .Columns(3).HeaderText = "Time"
                        .Columns(3).ReadOnly = True
                        .Columns(3).Resizable = DataGridViewTriState.True
                        .Columns(3).Width = 90
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                ' The type column is hidden only when lg_Edition is 1.
                If lg_Edition = 1 Then
                    .Columns(4).Visible = False
                Else
                    .Columns(4).HeaderText = "Type"
                    .Columns(4).ReadOnly = True
                    .Columns(4).Resizable = DataGridViewTriState.True
                    .Columns(4).Width = 120
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If

                .Columns(5).HeaderText = "Notes"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 220
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub



    'Name          :   wp_SetMaxDate
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Private Sub wp_setMaxDate()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Neither the follow-up date nor the next date may fall before the lead date.
            dtpFupDate.MinDate = pLeadDate
            dtpNextFupDate.MinDate = pLeadDate

            ' Upper limits apply only when lg_LicenseType is not 1. If the licence has expired,
            ' the follow-up date is capped at the expiry date and the next date at one year after
            ' it. Otherwise the follow-up date is capped at today, and the next date has no upper
            ' limit.
            If lg_LicenseType <> 1 Then
                If CDate(og_License.ExpiryDate) < Today.Date Then
                    dtpFupDate.MaxDate = og_License.ExpiryDate
                    dtpNextFupDate.MaxDate = DateAdd(DateInterval.Year, 1, CDate(og_License.ExpiryDate))
                Else
                    dtpFupDate.MaxDate = Today.Date
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Name          :   frmFollowupDetails_Closing
    'Type          :   Form Closing
    'Parameters    :   ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs
    'Returns       :   
    'Purpose       :  To unload the windows
    Private Sub frmFollowupDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the enquiry ID and the global ObjFrmFollowUpDetail reference, so the global
            ' no longer points at this closing form.
            wl_EnquiryID = 0
            ObjFrmFollowUpDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Event        :   chkRemindme_CheckStateChanged
    'Type         :   CheckStateChanged
    'Parameters   :   
    'Returns      :   
    'Purpose      :   To enable or disable ReminderDate controls
    Private Sub chkRemindme_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemindme.CheckStateChanged
        Try
            ' The lead-time combo can only be used while a reminder is requested.
            If chkRemindme.Checked = True Then
                cboRemindBefore.Enabled = True
            Else
                cboRemindBefore.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wf_SetReminder
    'Type          :   Private Function
    'Parameters    :   
    'Returns       :   
    'Purpose       :
    Private Function wf_SetReminder() As Nullable(Of DateTime)
        Try
            ' Turns the next follow-up date and time plus the chosen lead time into the moment the
            ' reminder should fire. The IDs tested here are the ones built in wp_FillRemindMe.
            Dim Lb_RemindState As Boolean = chkRemindme.Checked
            Dim ddl_index As Integer
            Dim ldt_RemindDateTime As DateTime
            If Lb_RemindState = True Then

                ' With no lead time selected, the value converts to 0, no case matches, and the
                ' next date at midnight is returned.
                ddl_index = CInt(cboRemindBefore.SelectedValue)
                ' Starts from the next follow-up date with its time removed. Each case then
                ' attaches a time, or replaces the date.
                ldt_RemindDateTime = CDate(Format(dtpNextFupDate.Value, "yyyy/MM/dd"))
                Select Case ddl_index
                    ' The minute and hour cases subtract from the time picker and join that time
                    ' onto the follow-up date through string concatenation. The result converts
                    ' back to a Date. For example, a follow-up at 10:15 with 30 Min. gives the
                    ' same date at 09:45.
                    Case 4 ' 5 Min.
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-5)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 5 ' 10 Min.
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-10)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 6 ' 30 Min.
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-30)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 7 ' 1 Hour
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-1)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 8 ' On Time
                        ld_RemindTime = dtpNextFupTime.Value
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 9 ' 2 hours
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-2)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 10 ' 4 hours
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-4)
                        ldt_RemindDateTime = CStr(ldt_RemindDateTime) & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    ' The day cases move the date back and keep the follow-up time. For example, 7
                    ' days before a follow-up at 10:15 gives the date seven days earlier, still at
                    ' 10:15.
                    Case 11 ' 1 day
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-1)
                        ldt_RemindDateTime = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 12 ' 2 days
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-2)
                        ldt_RemindDateTime = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 13 ' 7 days
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-7)
                        ldt_RemindDateTime = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 14 ' 15 days
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-15)
                        ldt_RemindDateTime = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 15 ' 30 days
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-30)
                        ldt_RemindDateTime = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)

                End Select
                ' The Date widens to a Nullable(Of DateTime) that has a value.
                Return ldt_RemindDateTime
            Else
                ' Returns an empty Nullable. Callers test it with IsNothing and store NULL for the
                ' reminder.
                Return Nothing
            End If
        Catch ex As Exception
            ' After an error, the function falls through and returns an empty Nullable, so callers
            ' save no reminder.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function


    'Event        :   btnAddFollowupType_Click
    'Type         :   Button Click
    'Parameters   :   ByVal sender As System.Object, ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   Give access to add type from Parameter Master
    Private Sub btnAddFollowupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFollowupType.Click
        Try
            ' After confirmation, this form closes and the parameter form opens, or is focused if
            ' already open. The category is preset to FollowupType so a new type can be typed
            ' straight away.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                ' ObjFrmParameter is a shared instance. It is created and given ow_Main as its MDI
                ' parent only when no instance exists yet.
                If IsNothing(ObjFrmParameter) = True Then
                    ObjFrmParameter = New frmParameter()
                    ObjFrmParameter.MdiParent = ow_Main
                    ObjFrmParameter.Show()
                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.FollowupType
                    ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjFrmParameter.Focus()
                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.FollowupType
                    ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    'Event        :   btnRefreshFollowupType_Click
    'Type         :   Button Click
    'Parameters   :   ByVal sender As System.Object, ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   Refresh the follow up types combo box
    Private Sub btnRefreshFollowupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFollowupType.Click
        Try
            ' Repeats the active-type query from wp_Fill without rebuilding the reminder list.
            ' Types added in the parameter form then appear without reopening this form.
            Dim ls_ActiveType As String = "SELECT usrcID, usrcName" & _
                                                " FROM usrChild" & _
                                                " WHERE" & _
                                                " usrpID = " & eUsrParent.FollowupType & "" & _
                                                " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                                                " ORDER BY usrcName ASC"
            cboFupType.DataSource = Access.FillStatement(ls_ActiveType)
            cboFupType.DisplayMember = "usrcName"
            cboFupType.ValueMember = "usrcID"

            ' Leaves the refreshed list with no type selected, the same as on first load.
            If cboFupType.Items.Count > 0 Then
                cboFupType.SelectedIndex = 0
                cboFupType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Event        :   chkRemindme_CheckedChanged
    'Type         :   CheckChanged
    'Parameters   :   ByVal sender As System.Object,  ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   Set RemindBefore Combobox Index 
    Private Sub chkRemindme_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemindme.CheckedChanged
        Try
            ' Checking the box picks the first lead time, "On Time" with ID 8, so a reminder
            ' always has a lead time. Unchecking it clears the choice.
            If chkRemindme.Checked = True Then
                cboRemindBefore.SelectedIndex = 0
            Else
                cboRemindBefore.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Event        :   btnClose_Click
    'Type         :   Button Click
    'Parameters   :   ByVal sender As System.Object,  ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closing runs frmFollowupDetails_Closing, which resets the enquiry ID and the global
            ' form reference.
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    'Name          :   wp_Close
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   To close  the form
    Private Sub wp_Close()
        Try
            ' Shared by the Close button and the Escape-key confirmation.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_Save
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   Adds a new followup or modifies an existing one based on the operation mode
    '                   and resets the reminder timer
    Private Sub wp_Save()
        Dim ldt_FileName As New DataTable
        Dim drFollow As DataRow
        Dim lSql As New ClsConditionBuilder
        Dim ld_currentTime As Date
        Dim ld_dtpTime As Date
        Dim ll_RemainingSeconds As Long
        Dim ls_Query As String
        Try
            txtNextFupRemarks.Focus()
            ' Both time values used for the timer hold only a time of day. DateDiff between them
            ' therefore measures seconds within one day.
            ld_currentTime = Now.ToShortTimeString
            ll_RemainingSeconds = 0
            ' New follow-ups go through wp_Add. Timer work continues only if wb_AddSaved shows the
            ' add was committed.
            If wb_EditMode = False Then
                wp_Add()
                If Not wb_AddSaved Then Exit Sub
                ' The reminder timer on frmMain is rebuilt only when this form was opened from the
                ' "My" caller. It is stopped first and restarted only when bl_ResetTimer is True.
                If ws_callingfrm = "My" Then
                    With frmMain.tmrReminder
                        .Enabled = False
                        If bl_ResetTimer = True Then
                            Dim ld_nextHour As Date
                            ' Collects today's pending reminder times, as hh:mm text, for the
                            ' current employee's enquiries that need a reminder and have status 0.
                            ' They are sorted earliest first.
                            ls_Query = "SELECT " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn " & _
                                       " FROM Enquiry"
                            lSql.BaseQuery = ls_Query
                            lSql.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, _
                                                    ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
                            lSql.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, _
                                        ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
                            lSql.Add("Enquiry.empID ", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                        ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                            lSql.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                           ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
                            ls_Query = lSql.GetQuery

                            ls_Query = ls_Query + " order by Enquiry.enqRemindOn"
                            ldt_FileName = Access.FillStatement(ls_Query)

                            If ldt_FileName.Rows.Count > 0 Then
                                For Each drFollow In ldt_FileName.Rows

                                    ' Compares the reminder time text with the current time text
                                    ' and stops at the first reminder still ahead. If none is
                                    ' ahead, ld_nextHour keeps its default value.
                                    If drFollow.Item("RemindMeOn") > Format(Now, "HH:mm tt") Then
                                        ld_nextHour = drFollow.Item("RemindMeOn")
                                        Exit For
                                    End If
                                Next
                            End If

                            ' For example, at 14:00 with the next reminder at 14:30, the result is
                            ' 1800 seconds and the interval becomes 1,800,000 ms.
                            ll_RemainingSeconds = DateDiff(DateInterval.Second, ld_currentTime, ld_nextHour)

                            ' When no later reminder was found, or the difference is not positive,
                            ' the timer falls back to two hours: 7,200,000 ms.
                            If ll_RemainingSeconds <= 0 Then
                                .Interval = 2 * 60 * 60 * 1000
                            Else
                                .Interval = ll_RemainingSeconds * 1000
                            End If
                            .Enabled = True
                        End If
                    End With
                End If
            ElseIf wb_EditMode = True Then
                ' Edit errors are handled inside wp_Edit, so control always returns here.
                wp_Edit()
            End If
            ld_currentTime = Nothing
            ls_Query = Nothing
            ld_dtpTime = Nothing
            ll_RemainingSeconds = Nothing
            drFollow = Nothing
            ldt_FileName = Nothing
            ' Reached after a committed add, or after wp_Edit returns, whether or not its
            ' transaction committed.
            lb_RemoveRow = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Event        :   btnSave_Click
    'Type         :   Button Click
    'Parameters   :   ByVal sender As System.Object,  ByVal e As System.EventArgs
    'Returns      :   
    'Purpose      :   
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Saving proceeds only when the follow-up type passes wf_Isvalid.
            If wf_Isvalid() = True Then
                wp_Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    'Event        :   wp_FillRemindMe
    'Type         :   Private Method
    'Parameters   :   
    'Returns      :   
    'Purpose      :   Fill Combobox for Remind Me Days Before 
    Private Sub wp_FillRemindMe()
        ' Builds the lead-time list in memory. The Id values are the ones wf_SetReminder switches
        ' on, so an ID must be changed in both places together.
        Dim dtRemindMe As New DataTable
        Dim dcId As DataColumn
        Dim drNewRow As DataRow
        Try
            dcId = New DataColumn
            dcId.DataType = System.Type.GetType("System.Int32")
            dcId.ColumnName = "Id"
            dcId.ReadOnly = True
            ' Id is read-only and unique, so each lead time appears once.
            dcId.Unique = True
            dtRemindMe.Columns.Add(dcId)

            dcId = New DataColumn
            dcId.DataType = System.Type.GetType("System.String")
            dcId.ColumnName = "ItemName"
            dcId.AutoIncrement = False
            dcId.ReadOnly = False
            dcId.Unique = False
            dtRemindMe.Columns.Add(dcId)
            drNewRow = dtRemindMe.NewRow()
            ' On Time is added first, making it index 0, the item chkRemindme_CheckedChanged
            ' selects when a reminder is turned on.
            drNewRow.Item("Id") = 8
            drNewRow("ItemName") = "On Time"
            dtRemindMe.Rows.Add(drNewRow)

            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 4
            drNewRow("ItemName") = "5 Min."
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 5
            drNewRow("ItemName") = "10 Min."
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 6
            drNewRow("ItemName") = "30 Min."

            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 7
            drNewRow("ItemName") = "1 Hour"
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 9
            drNewRow("ItemName") = "2 hours"
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 10
            drNewRow("ItemName") = "4 hours"
            dtRemindMe.Rows.Add(drNewRow)

            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 11
            drNewRow("ItemName") = "1 day"
            dtRemindMe.Rows.Add(drNewRow)

            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 12
            drNewRow("ItemName") = "2 days"
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 13

            drNewRow("ItemName") = "7 days"
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 14
            drNewRow("ItemName") = "15 days"
            dtRemindMe.Rows.Add(drNewRow)
            drNewRow = dtRemindMe.NewRow()
            drNewRow.Item("Id") = 15
            drNewRow("ItemName") = "30 days"
            dtRemindMe.Rows.Add(drNewRow)

            ' Display text comes from ItemName, and SelectedValue gives the numeric Id used by
            ' wf_SetReminder and saved as enqRemindBefore_syscID.
            cboRemindBefore.DataSource = dtRemindMe
            cboRemindBefore.DisplayMember = "ItemName"
            cboRemindBefore.ValueMember = "ID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_SetBackColor
    'Type          :   Private Subroutine
    'Parameters    :   
    'Returns       :   
    'Purpose       :   sets backcolor theme
    Private Sub wp_SetBackColor()
        Try
            ' Applies the global theme colour to the form and its toolbar.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Name          :   wp_SetRemarkLength
    'Type          :   Private Sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :   
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The maximum remark length depends on lg_Edition. Editions not listed keep the length
            ' set on the controls.
            Select Case lg_Edition
                Case 5
                    txtFupRemarks.MaxLength = 1000
                    txtNextFupRemarks.MaxLength = 1000
                Case 2, 3, 4
                    txtFupRemarks.MaxLength = 250
                    txtNextFupRemarks.MaxLength = 250
                Case 7
                    txtFupRemarks.MaxLength = 500
                    txtNextFupRemarks.MaxLength = 500
                Case 1
                    txtFupRemarks.MaxLength = 100
                    txtNextFupRemarks.MaxLength = 100
            End Select
            ' Shows the starting "typed/maximum" count, for example "0/250".
            lblNotesCount.Text = CStr(txtFupRemarks.Text.Length) & "/" & txtFupRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''Name          :   wp_SetControlEdition
    Private Sub wp_SetControlEdition()
        Try
            ' lg_Edition 1 or 6 hides the reminder, time, type and next-remarks controls, then
            ' moves the remarks label, box and counter up into the space left. Editions 2 and 3
            ' hide only the time pickers and the reminder controls.
            Select Case lg_Edition
                Case 1, 6
                    chkRemindme.Visible = False
                    cboRemindBefore.Visible = False
                    lblBefore.Visible = False
                    lblFupTime.Visible = False
                    dtpFupTime.Visible = False
                    lblNextFupTime.Visible = False
                    dtpNextFupTime.Visible = False
                    btnAddFollowupType.Visible = False
                    btnRefreshFollowupType.Visible = False
                    lblFuptype.Visible = False
                    cboFupType.Visible = False
                    btnAddFollowupType.Visible = False
                    btnRefreshFollowupType.Visible = False
                    lblNextFupRemarks.Visible = False
                    txtNextFupRemarks.Visible = False
                    lblfupRemarks.Location = New Point(33, 63)
                    txtFupRemarks.Location = New Point(101, 61)
                    lblNotesCount.Location = New Point(100, 160)
                Case 2
                    lblFupTime.Visible = False
                    dtpFupTime.Visible = False
                    lblNextFupTime.Visible = False
                    dtpNextFupTime.Visible = False
                    chkRemindme.Visible = False
                    lblBefore.Visible = False
                    cboRemindBefore.Visible = False
                Case 3
                    lblFupTime.Visible = False
                    dtpFupTime.Visible = False
                    lblNextFupTime.Visible = False
                    dtpNextFupTime.Visible = False

                    chkRemindme.Visible = False
                    lblBefore.Visible = False
                    cboRemindBefore.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    'Name          :   wp_TotalCount
    'Type          :   Private sub
    'Parameters    :   
    'Returns       :   
    'Purpose       :  To get Total Count of Followup for the Particular Lead
    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Caption shows the number of grid rows, for example "History (4)".
            utcFupDetails.Tabs("History").Text = "History (" & grdFollowup.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' InitializeComponent must run first, because it creates TlStrip before the custom toolbar
    ''' renderer is attached.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    'EVENT         :   txtFupRemarks_TextChanged
    'PARAMETERS    :
    'DESCRIPTION   :   
    Private Sub txtFupRemarks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFupRemarks.TextChanged
        Try
            ' Keeps the counter in step with typing. For example, 37 characters with a maximum of
            ' 250 shows "37/250".
            lblNotesCount.Text = CStr(txtFupRemarks.Text.Length) & "/" & txtFupRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
