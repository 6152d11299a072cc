' Fills lookup lists, handles the lead's message menus, and manages the team and title choices on
' the lead entry form. Four search routines each rebind the shared cboSearchValue combo to fresh
' query rows and clear its selection. A click on the title opens a dialog chosen by lg_Edition and
' CallingFrm, copies the team and employee it returns into the wl_Title_/ws_Title_ fields, then
' resets and reloads the form through wp_New(0), wp_SetIcon and wp_grdEnquiryFill, in that order.
' The SMS and mail menu items do nothing but warn while wl_enqID is 0. Most handlers show a wait
' cursor, report any exception in a critical message box, and set the arrow cursor after the Try
' block, so an error does not leave the wait cursor showing.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

    'WE_Form Enquiry
    'WE_New Lead

    Private Sub wp_FillSearch_Source()
        ' Loads the active child lookup rows whose parent is the enquiry source category into the
        ' search combo, sorted by name.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The active flag is built with ClsValueParser.BooleanValue(True) instead of a
            ' literal, so the SQL holds whatever text that parser gives for true.
            Dim sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & eUsrParent.EnquirySource &
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) &
                             "  ORDER BY usrcName"
            ' Setting a new DataSource replaces any list that another wp_FillSearch_ routine bound
            ' before, because all four share this one combo.
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            ' Index -1 leaves the combo blank after binding, so no value is chosen until the user
            ' picks one.
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This runs outside the Try, so the cursor goes back to the arrow after a failed query
        ' too.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Has the same shape as the source fill. Only the parent category ID in the WHERE clause
    ''' differs.
    ''' </summary>
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & eUsrParent.EnquiryPriority & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Has the same shape as the source fill, filtered on the enquiry stage parent category.
    ''' </summary>
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & eUsrParent.EnquiryStage & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Lists active employees instead of usrChild rows, so the value and display members are empID
    ''' and empName rather than usrcID and usrcName.
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sql As String = "SELECT empID,empName from Employee" &
                              " WHERE empIsActive =" & ClsValueParser.BooleanValue(True) &
                             " ORDER BY Employee.empName "
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sql)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub picCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Shows the customer text stored in the picture box's Tag. If Tag is Nothing, the
            ' concatenation gives only the first line of the message.
            MsgBox("This lead is linked to customer" & vbCrLf & picCustomer.Tag, MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmNewEnquiry_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Scrolls the form back to the top once it is first displayed.
            Me.VerticalScroll.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keeps one shared parameter form in ObjectForm.ObjFrmParameter. It creates and shows the form
    ''' only when the reference is Nothing, and otherwise brings the existing form forward.
    ''' </summary>
    Private Sub btnAddEnqType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEnqType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) = True Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ' Both branches preselect the enquiry type category and put focus in the name box,
                ' whether the form is new or already open.
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.EnquiryType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.EnquiryType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnRefreshEnqType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEnqType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Hands the reload to wp_RefreshComboBox with the fixed argument 6.
            wp_RefreshComboBox(6)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSmsExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSmsExec.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A wl_enqID of 0 means no lead is loaded, so the user is warned and no SMS routine
            ' runs.
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send sms", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                ' The exec item passes True and the me item passes False to the same
                ' wp_EmployeeSms routine.
                wp_EmployeeSms(True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSmsMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSmsMe.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send sms", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                wp_EmployeeSms(False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMailExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMailExec.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the same guard as the SMS items, and passes True to wp_EmployeeMail for the
            ' exec item.
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send mail", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                wp_EmployeeMail(True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiMailMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMailMe.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send mail", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                ' False here is the me variant of the call that tsmiMailExec makes with True.
                wp_EmployeeMail(False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Keeps one team form in ObjectForm.ObjFrmTeam, in the same way as the parameter form
            ' above.
            If IsNothing(ObjectForm.ObjFrmTeam) = True Then
                ObjectForm.ObjFrmTeam = New frmTeam
                ObjectForm.ObjFrmTeam.MdiParent = ow_Main
                ObjectForm.ObjFrmTeam.Show()
            Else
                ObjectForm.ObjFrmTeam.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnRefreshTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshTeam.Click
        Me.Cursor = Cursors.Arrow
        Try
            ' Focus goes to the team combo before wp_Fill_Team_Common refills it.
            cboTeam.Focus()
            wp_Fill_Team_Common()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.Arrow
        Try
            ' The employee list follows the chosen team only when lg_Edition is 5 and the caller
            ' is Team or Organization. The My and Coordinator cases are empty, and other editions
            ' do nothing here.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                    Case "Coordinator"
                    Case "Team"
                        ' CType turns the bound value into a Long, so a SelectedValue of 12
                        ' becomes 12L and Nothing becomes 0. A value that cannot convert raises an
                        ' exception, which the Catch below reports.
                        wp_Fill_Combo_Employee_By_TeamID_Team(CType(cboTeam.SelectedValue, Long))
                    Case "Organization"
                        wp_Fill_Combo_Employee_By_TeamID_Org(CType(cboTeam.SelectedValue, Long))
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With lg_Edition 5 each caller type gets its own title dialog. Otherwise only the
            ' Organization caller gets one.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' The My dialog receives the current team and the show-no-team flag but
                        ' returns only the team ID and name.
                        Dim wFrm As New frmSetTitleMy
                        wFrm.pTeamID = wl_Title_TeamID
                        wFrm.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        wFrm.ShowDialog()
                        ' Form state changes only when the dialog reports OK. After a cancel the
                        ' title fields stay as they were.
                        If wFrm.pIsOkAction = True Then
                            wl_Title_TeamID = wFrm.pTeamID
                            ws_Title_TeamName = wFrm.pTeamName
                            ' Resets the form first, then updates the icon, then refills the
                            ' enquiry grid from the new title selection.
                            wp_New(0)
                            wp_SetIcon()
                            wp_grdEnquiryFill()
                            ' A team ID other than -1 fixes the team combo on that team and
                            ' disables it. With -1 the combo keeps its earlier state.
                            If wl_Title_TeamID <> -1 Then
                                cboTeam.SelectedValue = wl_Title_TeamID
                                cboTeam.Enabled = False
                            End If
                        End If
                        wFrm = Nothing
                    Case "Coordinator"
                        ' The Coordinator dialog returns employee, show-no-team flag and team
                        ' together.
                        Dim wFrm As New frmSetTitleCoordinator
                        wFrm.pEmpID = wl_Title_empID
                        wFrm.pTeamID = wl_Title_TeamID
                        wFrm.ShowDialog()
                        If wFrm.pIsOkAction = True Then
                            wl_Title_empID = wFrm.pEmpID
                            ws_Title_empName = wFrm.pEmpName
                            wb_Title_Employee_ShowNoTeam = wFrm.pEmpShowNoTeam
                            wl_Title_TeamID = wFrm.pTeamID
                            ws_Title_TeamName = wFrm.pTeamName
                            ' Rebuilds the team list from the newly chosen values before the reset
                            ' and reload.
                            wp_Fill_Coordinator_team()
                            wp_New(0)
                            wp_SetIcon()
                            wp_grdEnquiryFill()
                        End If
                        wFrm = Nothing
                    Case "Team"
                        ' The Team dialog exchanges team and employee but does not pass the
                        ' show-no-team flag either way.
                        Dim wFrm As New frmSetTitleTeam
                        wFrm.pTeamID = wl_Title_TeamID
                        wFrm.pEmpID = wl_Title_empID
                        wFrm.ShowDialog()
                        If wFrm.pIsOkAction = True Then
                            wl_Title_TeamID = wFrm.pTeamID
                            ws_Title_TeamName = wFrm.pTeamName
                            wl_Title_empID = wFrm.pEmpID
                            ws_Title_empName = wFrm.pEmpName
                            wp_New(0)
                            wp_SetIcon()
                            wp_grdEnquiryFill()
                        End If
                        wFrm = Nothing
                    Case "Organization"
                        ' The Organization dialog receives team and employee and returns all five
                        ' title values, like the Coordinator case.
                        Dim wFrm As New frmSetTitleOrganization
                        wFrm.pTeamID = wl_Title_TeamID
                        wFrm.pEmpID = wl_Title_empID
                        wFrm.ShowDialog()
                        If wFrm.pIsOkAction = True Then
                            wl_Title_empID = wFrm.pEmpID
                            ws_Title_empName = wFrm.pEmpName
                            wb_Title_Employee_ShowNoTeam = wFrm.pEmpShowNoTeam
                            wl_Title_TeamID = wFrm.pTeamID
                            ws_Title_TeamName = wFrm.pTeamName
                            wp_New(0)
                            wp_SetIcon()
                            wp_grdEnquiryFill()
                        End If
                        wFrm = Nothing

                End Select
            Else
                If CallingFrm = "Organization" Then
                    ' Outside edition 5 the Organization dialog works only with an employee. Team
                    ' fields are left untouched.
                    Dim wFrm As New frmSetTitleOrganization_Others
                    wFrm.pEmpID = wl_Title_empID
                    wFrm.ShowDialog()
                    If wFrm.pIsOkAction = True Then
                        wl_Title_empID = wFrm.pEmpID
                        ws_Title_empName = wFrm.pEmpName
                        wp_New(0)
                        wp_SetIcon()
                        wp_grdEnquiryFill()
                    End If
                    wFrm = Nothing
                End If
            End If

            ' Runs after every branch, including a cancelled dialog or a caller type that opens
            ' nothing.
            wp_DisableRefreshButton()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub wp_SetCoordinator_TeamCombo()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Shows the gs_DeleteProcdureMSG text as a critical message before doing any binding.
            MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")

            Dim wDt As New DataTable

            ' Because the WHERE clause filters on te.empID, only teams linked to wl_Title_empID
            ' through TeamEmployee come back. Teams with no matching row drop out even though the
            ' joins are LEFT joins.
            Dim wSql As String = "SELECT t.tID, t.tName FROM  (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID) LEFT JOIN Employee AS emp ON Te.empID= emp.empID WHERE te.empID = " & wl_Title_empID

            wDt = clsDataStore.Access.FillStatement(wSql)
            With cboTeam
                ' No SelectedIndex reset follows, so the combo keeps the selection the binding
                ' gives it.
                .DataSource = wDt
                .ValueMember = "tID"
                .DisplayMember = "tName"

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Set_AssignToCombo()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Shows the same gs_DeleteProcdureMSG message as wp_SetCoordinator_TeamCombo before
            ' building the list.
            MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")

            Dim wDt As New DataTable
            ' Columns.Add() without arguments creates an untyped column, which defaults to String.
            ' An employee ID of 42 is therefore stored and later returned as the text "42".
            wDt.Columns.Add.ColumnName = "empID"
            wDt.Columns.Add.ColumnName = "empName"

            Dim wRow As DataRow

            wRow = wDt.NewRow
            ' The table gets exactly one row, holding the current title employee's ID and name.
            wRow("empID") = wl_Title_empID
            wRow("empName") = ws_Title_empName
            wDt.Rows.Add(wRow)
            wRow = Nothing

            With cboEmpAssignedTo
                .DataSource = wDt
                .ValueMember = "empID"
                .DisplayMember = "empName"
                ' The single row is bound but left unselected, so the combo shows blank until the
                ' user chooses it.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A general form of wp_Set_AssignToCombo. It binds any combo to a one-row table of the given
    ''' ID and name, under the column names lID and sName.
    ''' </summary>
    Private Sub wp_Set_ComboByIDandName(ByVal cbo As ComboBox, ByVal l_Id As Long, ByVal s_Name As String)
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim wDt As New DataTable
            wDt.Columns.Add.ColumnName = "lID"
            wDt.Columns.Add.ColumnName = "sName"

            Dim wRow As DataRow

            wRow = wDt.NewRow
            ' The value goes into a String column here too, so l_Id 7 is read back from
            ' SelectedValue as "7", not as a Long.
            wRow("lID") = l_Id
            wRow("sName") = s_Name
            wDt.Rows.Add(wRow)
            wRow = Nothing

            With cbo
                .DataSource = wDt
                .ValueMember = "lID"
                .DisplayMember = "sName"
                ' As above, the one entry is present but not selected.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Hovering turns the close button's text firebrick, and MouseLeave turns it back to
            ' black.
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only hides the search panel. The search combo keeps its bound list and any
            ' selection.
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSMSCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMSCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the same no-lead guard as the employee items before sending SMS to the
            ' customer.
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send sms", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                wp_CustomerSMS()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiMailCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMailCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Guards the customer mail action with the same lead check. The warning text here
            ' mentions sms.
            If wl_enqID = 0 Then
                MsgBox("Please select a lead to send sms", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                wp_CustomerEmail()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Writes each grid's row count into its tab caption. A contacts grid with 3 rows gives
            ' the caption "Contacts (3)".
            utcNewEnquiry.Tabs("EnqLeadContact").Text = "Contacts (" & grdLeadContact.RowCount & ")"
            utcNewEnquiry.Tabs("EHProductDetails").Text = "Products (" & grdProductDetail.RowCount & ")"
            utcNewEnquiry.Tabs("EHAttachment").Text = "Attachment (" & grdAttachment.RowCount & ")"
            ' This tab counts grdFTP, which is a different grid from the one behind the Attachment
            ' tab above.
            utcNewEnquiry.Tabs("EHAttachments").Text = "Attachment(S) (" & grdFTP.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
