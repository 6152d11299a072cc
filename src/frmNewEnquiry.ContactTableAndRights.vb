' Builds the in-memory lead-contact grid table, loads one saved enquiry into the entry controls,
' guards and runs lead deletion, and turns toolbar, lookup and assignment controls on or off from
' profile rights. wp_CheckRightsOnLoad stores the add, modify, print and delete rights in the bw_
' fields, and wp_CheckRightsOnGridClick later reads bw_Modify, so the load check has to run first.
' The two assignment-rights routines both write the shared bl_CanAssign field, so whichever runs
' last decides its value. Each routine catches its own exceptions and shows them in a message box,
' so callers never see a failure.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'variable Delaration

    Private Sub wp_TableFormatLeadContact()
        Try
            'Declaration of new datatable
            wodt_LeadContactDetail = New DataTable

            ' The key column auto-increments from seed 1, so rows added from the grid get numbers
            ' 1, 2, 3 and so on without the caller supplying an ID.
            wodt_LeadContactDetail.Columns.Add().ColumnName = "LCDetailStaticID"
            wodt_LeadContactDetail.Columns("LCDetailStaticID").DataType = GetType(System.Int64)
            ' Making the column the primary key means a row with a repeated LCDetailStaticID is
            ' rejected by the DataTable.
            wodt_LeadContactDetail.PrimaryKey = New DataColumn() {wodt_LeadContactDetail.Columns("LCDetailStaticID")}
            wodt_LeadContactDetail.Columns("LCDetailStaticID").AutoIncrement = True
            wodt_LeadContactDetail.Columns("LCDetailStaticID").AutoIncrementSeed = 1

            wodt_LeadContactDetail.Columns.Add().ColumnName = "enqID"
            wodt_LeadContactDetail.Columns("enqID").DataType = GetType(System.Int64)
            ' enqID and lConID default to 0 so that new rows still carry a number before the
            ' enquiry or contact has a real ID.
            wodt_LeadContactDetail.Columns("enqID").DefaultValue = 0

            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConID"
            wodt_LeadContactDetail.Columns("lConID").DataType = GetType(System.Int64)
            wodt_LeadContactDetail.Columns("lConID").DefaultValue = 0

            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConName"
            wodt_LeadContactDetail.Columns("lConName").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConName").DefaultValue = ""

            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConDesignation"
            wodt_LeadContactDetail.Columns("lConDesignation").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConDesignation").DefaultValue = ""

            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConMobile"
            wodt_LeadContactDetail.Columns("lConMobile").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConMobile").DefaultValue = ""


            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConTelephone"
            wodt_LeadContactDetail.Columns("lConTelephone").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConTelephone").DefaultValue = ""


            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConEmailID"
            wodt_LeadContactDetail.Columns("lConEmailID").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConEmailID").DefaultValue = ""


            'Datacolumn added for Details
            wodt_LeadContactDetail.Columns.Add().ColumnName = "lConAddress"
            wodt_LeadContactDetail.Columns("lConAddress").DataType = GetType(System.String)
            wodt_LeadContactDetail.Columns("lConAddress").DefaultValue = ""

            'Datacolumn for deleted rows
            wodt_LeadContactDetail.Columns.Add().ColumnName = "IsDeleted"
            ' Rows are flagged with IsDeleted rather than removed, so they stay in the table and
            ' can still be acted on when the data is saved.
            wodt_LeadContactDetail.Columns("IsDeleted").DataType = GetType(Boolean)
            wodt_LeadContactDetail.Columns("IsDeleted").DefaultValue = False

            ' The filter hides flagged rows from the default view, which is what the grid shows,
            ' while they stay in the table itself.
            wodt_LeadContactDetail.DefaultView.RowFilter = "IsDeleted=false"

            ' The grid binds to the table's DefaultView, so the IsDeleted filter above decides
            ' which rows appear.
            grdLeadContact.DataSource = Me.wodt_LeadContactDetail


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is set back to the arrow after the Try block, so it is reset whether or not
        ' the table was built.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_RetrieveFromEnquiryNo()

        Dim ls_sql As String
        Dim lodt_RetrieveFromEnquiryNo As DataTable
        Try
            lodt_RetrieveFromEnquiryNo = New DataTable
            ' The three LEFT JOINs to usrChild under the aliases Source, Priority and CustType
            ' return lookup names rather than IDs, and they keep the enquiry row even when a
            ' lookup ID has no match, which gives a null name.
            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate, Enquiry.enqTime, Source.usrcName AS Source, Priority.usrcName AS Priority, Enquiry.enqRefferredBy, Enquiry.enqRemarks, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqAmount, Enquiry.CusID,Enquiry.enqCustType_usrcID,Enquiry.enqRegion_usrcID, CustType.usrcName AS CustType FROM ((Enquiry LEFT JOIN usrChild AS Source ON  Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN usrChild AS CustType ON Enquiry.enqCustType_usrcID = CustType.usrcID  WHERE (((Enquiry.enqID)=" & wl_enqNumber & "))"
            lodt_RetrieveFromEnquiryNo = clsDataStore.Access.FillStatement(ls_sql)
            'If no lead is found show short descriptive msg
            If lodt_RetrieveFromEnquiryNo.Rows.Count = 0 Then
                ' When no row matches wl_enqNumber, the routine leaves before any control is
                ' touched, so the form keeps whatever it showed before.
                MsgBox("Lead No. does not exits !", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            'Set textbox with corresponding values in table
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqId")) Then
                ' A null ID shows "auto" in the textbox, the same text used for a record that has
                ' not been numbered yet.
                txtEnquiryNo.Text = "auto"
            Else
                txtEnquiryNo.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqId")
            End If
            ' enqDate and enqTime are assigned without a DBNull check, so a null there raises an
            ' exception, the Catch shows it, and every field after that point stays unfilled.
            dtpEnqDate.Value = lodt_RetrieveFromEnquiryNo.Rows(0)("enqDate")
            dtpEnqTime.Value = lodt_RetrieveFromEnquiryNo.Rows(0)("enqTime")
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqName")) Then
                txtName.Text = ""
            Else
                txtName.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqName")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqAddress")) Then
                txtAddress.Text = ""
            Else
                txtAddress.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqAddress")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqTelephone")) Then
                txtTelNo.Text = ""
            Else
                txtTelNo.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqTelephone")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqMoblie")) Then
                txtMobileNo.Text = ""
            Else
                txtMobileNo.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqMoblie")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqEmail")) Then
                txtEmailId.Text = ""
            Else
                txtEmailId.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqEmail")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqWebsite")) Then
                txtWebsite.Text = ""
            Else
                txtWebsite.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqWebsite")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("CustType")) Then
                ' A null lookup name, for example from an unmatched LEFT JOIN, clears the combo
                ' text instead of leaving the old value in place.
                cboCustType.Text = ""
            Else
                ' The customer type combo gets the joined name, as for Source and Priority.
                cboCustType.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("CustType")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("Source")) Then
                cboSource.Text = ""
            Else
                cboSource.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("Source")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("Priority")) Then
                cboPriority.Text = ""
            Else
                cboPriority.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("Priority")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqRefferredBy")) Then
                txtReferredBy.Text = ""
            Else
                txtReferredBy.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqRefferredBy")
            End If
            If IsDBNull(lodt_RetrieveFromEnquiryNo.Rows(0)("enqRemarks")) Then
                txtRemarks.Text = ""
            Else
                txtRemarks.Text = lodt_RetrieveFromEnquiryNo.Rows(0)("enqRemarks")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Calls delete function to delete selected Enquiry
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_CheckCanDelete()
        ' This collection holds the count queries that CanDeleteStatements uses to decide whether
        ' the lead can be removed.
        Dim lClt_Statements As New Collection
        Try
            'Checks if there is Enquiry selected to be deleted
            If wl_enqID > 0 Then
                ' Nothing is checked or deleted until the user answers Yes, so a No leaves the
                ' lead untouched and shows no message.
                If MessageBox.Show("Do you wish to delete selected Lead ?", "About to Delete", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'Checks for the table where this Id is Used
                    'Do the delete operation
                    lClt_Statements.Add("SELECT COUNT(1) FROM QuotationHeader WHERE enqID=" & wl_enqID, )

                    ' Deletion goes ahead only when CanDeleteStatements returns True for the
                    ' QuotationHeader count query; otherwise the user is told the lead is already
                    ' used in a quotation.
                    If clsDataStore.Access.CanDeleteStatements(lClt_Statements) Then
                        wp_Delete()
                    Else
                        ' Chr(13) & Chr(10) is a carriage return and line feed, which splits the
                        ' message into separate lines.
                        MsgBox("Could not delete Lead " & Chr(13) & Chr(10) & "The Selected Lead is already used in either:" & Chr(13) & Chr(10) & " - Quotation ", MsgBoxStyle.Critical, Me.Text)
                    End If
                End If
            Else
                MsgBox("Please select lead to delete", MsgBoxStyle.Exclamation, Me.Text)
                ' The error provider marks the lead grid as well as showing the message box,
                ' pointing the user to where a lead must be chosen.
                ErrNewEnquiry.SetError(grdNewEnquiry, "Please select lead to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Checks for rights on assignment of employee
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_GetProfileRights_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Dim lbln_canView, lbln_canModify, lbln_canPrint As Boolean
        Try
            'checks all right for specified profile from ProfileRights table
            Select Case CallingFrm
                Case "Team"
                    ' When CallingFrm is neither "Team" nor "Organization", no rights are read and
                    ' all three flags keep their default of False, so assignment is refused.
                    modLogin.wf_CheckModuleRights(47, lbln_canView, lbln_canPrint, lbln_canModify)
                Case "Organization"
                    modLogin.wf_CheckModuleRights(9, lbln_canView, lbln_canPrint, lbln_canModify)
            End Select
            'Checks whether user can assign Enquiry to another employee
            If lbln_canView Then
                ' Only the view right is used to decide whether assignment is allowed; the print
                ' and modify flags are fetched but not used here.
                bl_CanAssign = True
            Else
                bl_CanAssign = False
            End If
            If Not bl_CanAssign Then
                'if edition professional
                If modLogin.lg_Edition = 5 Then
                    ' When both title IDs are -1, the employee combo is refilled before it is set
                    ' to 0 and locked, and the team combo is locked as well.
                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        'disable combo
                        wp_Fill_Combo_Employee()
                        cboEmpAssignedTo.SelectedValue = 0
                        cboEmpAssignedTo.Enabled = False
                        cboTeam.Enabled = False
                    End If

                    ' A team ID of 0 or more with employee ID 0 locks only the employee combo, and
                    ' the team combo keeps its current state.
                    If wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                        cboEmpAssignedTo.SelectedValue = 0
                        cboEmpAssignedTo.Enabled = False
                    End If

                    ' This test also matches the case above, for example TeamID 3 and empID 0,
                    ' which simply sets the same values twice; combinations such as TeamID -1 with
                    ' empID 0 match no block and leave the combos unchanged.
                    If wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                        cboEmpAssignedTo.SelectedValue = 0
                        cboEmpAssignedTo.Enabled = False
                    End If
                Else
                    ' For editions other than 5, a user without the right always gets the employee
                    ' combo reset to 0 and disabled.
                    cboEmpAssignedTo.SelectedValue = 0
                    cboEmpAssignedTo.Enabled = False
                End If
            End If
            ' Each refresh button follows its combo's final enabled state, so refreshing a locked
            ' list is not offered.
            btnRefreshEmployee.Enabled = cboEmpAssignedTo.Enabled
            btnRefreshTeam.Enabled = cboTeam.Enabled
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Checks for rights on assignment of team
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_GetProfileRights_Team()
        Me.Cursor = Cursors.WaitCursor
        Dim lbln_canView, lbln_canModify, lbln_canPrint As Boolean

        Try
            'Checks for user rights for assignment to Team
            modLogin.wf_CheckModuleRights(3, lbln_canView, lbln_canPrint, lbln_canModify)
            'Checks if assignment is viewable to user
            If lbln_canView Then
                bl_CanAssign = True
            Else
                'If not user wont be able to see others assigned   
                cboTeam.SelectedValue = 0
                ' The team selection is reset to 0 before the combo is locked, so a user without
                ' the right cannot keep another team shown or picked.
                bl_CanAssign = False
            End If
            ' This overwrites the bl_CanAssign value that wp_GetProfileRights_AssignedTo sets,
            ' since both routines write the same field.
            cboTeam.Enabled = bl_CanAssign
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Checks right on form load
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub wp_CheckRightsOnLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lbln_canAdd, lbln_canModify, lbln_canView, lbln_canPrint, lbln_canDelete As Boolean
            'Skips the checks if SysAdmin has logged in
            If Not ObjectForm.gl_ProfileID = -1 Then
                'Checks the modules rights whether user can Add/Modify/Delete etc
                Select Case CallingFrm
                    Case "My"
                        ' The rights go into the bw_ form fields rather than locals, so that
                        ' wp_CheckRightsOnGridClick can read them later; a CallingFrm value not
                        ' listed here leaves them unchanged.
                        modLogin.wf_CheckModuleRights(27, bw_Add, bw_Modify, bw_Print, bw_Delete)
                    Case "Team"
                        modLogin.wf_CheckModuleRights(17, bw_Add, bw_Modify, bw_Print, bw_Delete)
                    Case "Coordinator"
                        modLogin.wf_CheckModuleRights(71, bw_Add, bw_Modify, bw_Print, bw_Delete)
                    Case "Organization"
                        modLogin.wf_CheckModuleRights(7, bw_Add, bw_Modify, bw_Print, bw_Delete)
                End Select
                'Disables add button on toolbar if user has no rights to add
                If Not bw_Add Then
                    ' At this point the Save button follows the add right alone.
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                'Disables save button on toolbar if user has no rights to modify Enquiry
                If Not bw_Modify And Not bw_Add Then
                    ' This block only changes Save when both rights agree; with add True and
                    ' modify False, Save stays enabled from the add check, and with add False and
                    ' modify True, it stays disabled.
                    btnSave.Enabled = False
                ElseIf bw_Modify And bw_Add Then
                    btnSave.Enabled = True
                End If

                'Disables delete button on toolbar if user has no rights to delete Enquiry
                If Not bw_Delete Then
                    btnDelete.Enabled = False
                ElseIf bw_Delete Then
                    btnDelete.Enabled = True
                End If

                'Disables print button on toolbar if user has no rights to print

                If bw_Print Then
                    tsddbPrint.Enabled = True
                Else
                    tsddbPrint.Enabled = False
                End If

                'Gets rights for Customer Type,Region,Source,priority and Enquiry Stage
                Dim ls_Select As String
                ' A single ProfileRights lookup for module 1 and the current profile decides every
                ' lookup Add button below together.
                ls_Select = "SELECT prCanView FROM ProfileRights WHERE modID = " & 1 & " AND profID = " & ObjectForm.gl_ProfileID
                lbln_canview = clsDataStore.Access.GetSingleValue(ls_Select)
                ' GetSingleValue's result is converted to Boolean in the assignment above, so the
                ' view flag alone turns all six lookup Add buttons on or off.
                If lbln_canview Then
                    btnAddCustomerType.Enabled = True
                    btnAddRegion.Enabled = True
                    btnAddSource.Enabled = True
                    btnAddPriority.Enabled = True
                    btnAddEnqStage.Enabled = True
                    btnAddEnqType.Enabled = True
                Else
                    btnAddCustomerType.Enabled = False
                    btnAddRegion.Enabled = False
                    btnAddSource.Enabled = False
                    btnAddPriority.Enabled = False
                    btnAddEnqStage.Enabled = False
                    btnAddEnqType.Enabled = False
                End If
            End If
            'Checks Employee and team entry rights for add buttons
            btnAddEmployee.Enabled = BasCommon.ow_Main.utmMenu.Tools("mnuEmployee").SharedProps.Enabled
            btnAddTeam.Enabled = BasCommon.ow_Main.utmMenu.Tools("mnuTeam").SharedProps.Enabled
            Select Case CallingFrm
                Case "My"
                    ' Forms opened as "My" always lose employee add and refresh, whatever the menu
                    ' allows.
                    btnAddEmployee.Enabled = False
                    btnRefreshEmployee.Enabled = False
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Call this after changing whether the employee or team combo is enabled, so the refresh
    ''' buttons stay in step with them.
    ''' </summary>
    Private Sub wp_DisableRefreshButton()
        Me.Cursor = Cursors.WaitCursor
        Try
            btnRefreshEmployee.Enabled = cboEmpAssignedTo.Enabled
            btnRefreshTeam.Enabled = cboTeam.Enabled
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then
                ' This uses the bw_Modify value stored by wp_CheckRightsOnLoad and replaces the
                ' add-based Save state, so once a grid row is chosen, Save follows the modify
                ' right only.
                If bw_Modify Then
                    btnSave.Enabled = True
                ElseIf Not bw_Modify Then
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
