Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster


#Region "Save"
    ''' <summary>
    ''' Saves the employee shown on the form. Each field is read and escaped first, then the licence
    ''' and login ID are checked. After that, one transaction updates the Employee row and applies
    ''' the pending ad hoc team and employee changes, and it is committed only once every statement
    ''' has run. On success the form is reloaded and cleared. On any exception the transaction is
    ''' rolled back and the message is shown.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit

        'Data Vraiables
        Dim row As DataRow
        Dim ldt_Date As String
        Dim ldt_LeaveDate As String
        Dim ls_Name As String
        Dim ls_Address As String
        Dim ls_TelNo As String
        Dim ls_MobileNo As String
        Dim ls_Email As String
        Dim ll_Reason As String
        Dim ls_Remarks As String
        Dim ll_ShowCustomer As Long
        Dim ll_Coordinator As Long
        Dim ll_Designation As Long
        Dim ll_ToID As Long
        Dim lb_SendEmailLeads As Boolean
        Dim lb_SendSMSLeads As Boolean
        Dim lb_AssignLeads As Boolean
        Dim lb_ShowNoTeam As Boolean
        Dim ll_DefaultTeam As Long
        Dim ln_MonthlyTarget As Double

        'Open Tranaction
        Dim ltxn_Quot As New clsDataStore.Access.Transaction
        Dim ls_LoginSQL As String

        ' initialize
        ls_LoginSQL = String.Empty

        ' This holds the licensed user count read from og_License, and it is used only in the
        ' limit message below.
        Dim li_NoOfUsercount As Integer
        li_NoOfUsercount = 0

        Try

            ' The user-limit check runs for every licence type except 1, and type 1 goes straight
            ' on to reading the fields.
            If modLogin.lg_LicenseType <> 1 Then

                'check if maximum limit of active users are reached or not
                li_NoOfUsercount = CInt(BasCommon.og_License.NoOfUsers)

                ' add new record to active users if maximum limit is not reached
                If Me.bw_flag = False And Me.chkIsActive.CheckState = CheckState.Checked Then
                    ' This message is shown when bw_flag is False and the employee is marked
                    ' active. MsgBox with only the default OK button returns Ok, so the save
                    ' always stops here before any database work in that case.
                    If MsgBox("You have reached the maximum limit of " & li_NoOfUsercount & " user license." & _
                            vbNewLine & "To buy additional user license kindly contact Galbetia.", MsgBoxStyle.Critical, "QuotationTracker") = MsgBoxResult.Ok Then
                        Exit Sub
                    End If
                End If
            End If

            ' The date is cut to its day part, formatted as yyyy-MM-dd and wrapped in single
            ' quotes, so the UPDATE can splice it in as a ready-made literal.
            ldt_Date = "'" & Format(dtpJoiningDate.Value.Date, "yyyy-MM-dd") & "'"
            If dtpLeavingDate.Checked = False Then
                ' An unchecked leaving date becomes the bare keyword Null rather than a quoted
                ' string, so the column is cleared instead of being set to text.
                ldt_LeaveDate = "Null"
            Else
                ldt_LeaveDate = "'" & Format(dtpLeavingDate.Value.Date, "yyyy-MM-dd") & "'"
            End If

            ' Single quotes are doubled before trimming, so a value such as it's is written as
            ' it''s inside the quoted SQL literal. The same rule applies to the address, phone,
            ' mobile, email and remarks below.
            If txtName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If

            If txtAddress.Text = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            If txtTelNo.Text = "" Then
                ls_TelNo = ""
            Else
                ls_TelNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If
            If txtMobNo.Text = "" Then
                ls_MobileNo = ""
            Else
                ls_MobileNo = Trim(txtMobNo.Text.Replace("'", "''"))
            End If

            If txtEmail.Text = "" Then
                ls_Email = ""
            Else
                ls_Email = Trim(txtEmail.Text.Replace("'", "''"))
            End If


            ' The reason is kept as a string. An empty selection assigns 0, which becomes "0" and
            ' is written quoted into empReason_usrcID.
            If IsNothing(cboLeaveReason.SelectedValue) = True Then
                ll_Reason = 0
            Else
                ll_Reason = CStr(cboLeaveReason.SelectedValue)
            End If

            If txtRemarks.Text = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            ' The query looks for another employee, one whose empid differs from wl_EmpID, with
            ' the same login. On a match the error is set on the login box, the LoginDetails tab
            ' is selected and the save stops before the transaction starts. An empty login skips
            ' the check.
            If txtLogin.Text <> "" Then
                ls_LoginSQL = "SELECT empid FROM Employee WHERE empLoginID ='" & Trim(txtLogin.Text.Replace("'", "''")) & "'and empid <>" & Me.wl_EmpID
                If wf_CheckLoginIdExist(ls_LoginSQL) = True Then
                    errProvider.SetError(txtLogin, "LoginID already exist.")
                    utcEmployee.Tabs("LoginDetails").Selected = True
                    Exit Sub
                Else
                    errProvider.SetError(txtLogin, "")
                End If
            End If

            ' This combo, and the designation, coordinator and default team combos below, are
            ' saved as 0 when nothing is selected.
            If IsNothing(cboShowCustomer.SelectedValue) = True Then
                ll_ShowCustomer = 0
            Else
                ll_ShowCustomer = CLng(cboShowCustomer.SelectedValue)
            End If

            ' CDbl reads the text with the current culture, and text that is not numeric throws
            ' and ends the save with a message. The UPDATE writes the number with the invariant
            ' culture, so the SQL always uses a dot separator, for example 1500.5.
            If txtMonthlyTarget.Text = "" Then
                ln_MonthlyTarget = 0.0
            Else
                ln_MonthlyTarget = CDbl(txtMonthlyTarget.Text)
            End If

            If IsNothing(cboDesignation.SelectedValue) = True Then
                ll_Designation = 0
            Else
                ll_Designation = CLng(cboDesignation.SelectedValue)
            End If

            If IsNothing(cboCoordinator.SelectedValue) = True Then
                ll_Coordinator = 0
            Else
                ll_Coordinator = CLng(cboCoordinator.SelectedValue)
            End If

            ' Assigning a CheckState to a Boolean turns Unchecked (0) into False, and both Checked
            ' (1) and Indeterminate (2) into True.
            lb_SendSMSLeads = chkEmpSMS.CheckState
            lb_SendEmailLeads = chkEmpEmail.CheckState
            lb_AssignLeads = chkAssignLeads.CheckState
            lb_ShowNoTeam = chkAllowNoTeam.CheckState
            If IsNothing(cboDefaultTeam.SelectedValue) = True Then
                ll_DefaultTeam = 0
            Else
                ll_DefaultTeam = CLng(cboDefaultTeam.SelectedValue)
            End If

            'Start Saving Master 
            ltxn_Quot.BeginTransaction()

            '1. Update Master
            ll_ToID = ltxn_Quot.UpdateStatement(" UPDATE Employee SET " & _
                                                             " empName = '" & ls_Name & "', " & _
                                                             "empAddress = '" & ls_Address & "'," & _
                                                             " empTelNo = '" & ls_TelNo & "', " & _
                                                             "empMobileNo = '" & ls_MobileNo & "'," & _
                                                             " empEmail = '" & ls_Email & "',empReason_usrcID = '" & ll_Reason & "'," & _
                                                             " empJoinDate = " & ldt_Date & ", empLeaveDate = " & ldt_LeaveDate & ", " & _
                                                             " empRemarks = '" & ls_Remarks & "'," & _
                                                             " empLoginID = '" & Trim(Me.txtLogin.Text.Replace("'", "''")) & "'," & _
                                                             " empPassword= '" & (Me.txtPassword.Text.Replace("'", "''")) & "'," & _
                                                             " profID     = " & Me.cboProfile.SelectedValue & "," & _
                                                             " empIsActive = '" & chkIsActive.CheckState & "'," & _
                                                             " empShowCustomer_syscID = " & ll_ShowCustomer & "," & _
                                                             " empMonthlyTarget = " & ln_MonthlyTarget.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                                             " empSMSLead = " & ClsValueParser.BooleanValue(lb_SendSMSLeads) & "," & _
                                                             " empEmailLead = " & ClsValueParser.BooleanValue(lb_SendEmailLeads) & "," & _
                                                             " empDesignation_usrcID=" & ll_Designation & "," & _
                                                             " empCoordinator_empID=" & ll_Coordinator & "," & _
                                                             " empAssignLeads = " & ClsValueParser.BooleanValue(lb_AssignLeads) & "," & _
                                                             " empShowNoTeam = " & ClsValueParser.BooleanValue(lb_ShowNoTeam) & "," & _
                                                             " empDefaultTeam_tid = " & ll_DefaultTeam & "" & _
                                                             " WHERE empID = " & wl_EmpID)

            'Handle Changes in Grid - Team
            For Each row In odt_Team.Rows
                ' Each team row falls into one of four cases. A deleted row with a saved AttID is
                ' removed. A deleted row with AttID 0 was never saved, so nothing is sent. A live
                ' row with AttID 0 is inserted for wl_EmpID. A live saved row is rewritten. All of
                ' these run on the same transaction as the Employee update.
                If row("IsDeleted") = True Then    'IsDeleted(1) True(1) - row is deleted.
                    If row("AttID") > 0 Then        'Delete record if AttID > 0 else row is deleted without saving.
                        ltxn_Quot.DeleteStatement("DELETE FROM AdhocTeam WHERE AttID = " & row("AttID"))
                    End If
                Else
                    If row("AttID") = 0 Then      'New row added in grid - Insert Record
                        ll_ToID = ltxn_Quot.InsertStatement(" INSERT INTO AdhocTeam(AttReportingTo_EmpID,TId) VALUES(" & wl_EmpID & "," & row("tID") & ")")
                    ElseIf row("AttID") > 0 Then
                        ' The reporting employee is taken from the row itself, not from wl_EmpID,
                        ' so existing rows keep the value they were loaded with.
                        ltxn_Quot.UpdateStatement(" UPDATE AdhocTeam SET attReportingTo_EmpID =" & row("attReportingTo_EmpID") & "," & "tID=" & row("tID") & " WHERE AttID = " & row("AttID") & " ")
                    End If
                End If
            Next

            ' loop - save data of grid-employee
            For Each row In odt_Employee.Rows
                ' The employee rows follow the same four cases as the team loop, keyed on AteID
                ' against AdhocEmployee, with new rows inserted for wl_EmpID.
                If row("IsDeleted") = True Then    'IsDeleted(1) True(1) - row is deleted.
                    If row("AteID") > 0 Then        'Delete record if AteID > 0 else row is deleted without saving.
                        ltxn_Quot.DeleteStatement("DELETE FROM AdhocEmployee WHERE AteID = " & row("AteID"))
                    End If
                Else
                    If row("AteID") = 0 Then      'New row added in grid - Insert Record
                        ll_ToID = ltxn_Quot.InsertStatement(" INSERT INTO AdhocEmployee(AteReportingTo_EmpID,empId) VALUES(" & wl_EmpID & "," & row("empID") & ")")
                    ElseIf row("AteID") > 0 Then
                        ltxn_Quot.UpdateStatement(" UPDATE AdhocEmployee SET ateReportingTo_EmpID =" & row("ateReportingTo_EmpID") & "," & "empID=" & row("empID") & " WHERE AteID = " & row("AteID") & " ")
                    End If
                End If
            Next

            ' The commit comes only after the Employee update and both loops, so either all of the
            ' changes are stored or none are.
            ltxn_Quot.CommitTransaction()

            MsgBox("Employee Saved.", MsgBoxStyle.Information, "QuotationTracker")

            ' The combos and the employee grid are reloaded so they show the saved values, and
            ' then the entry fields are reset.
            wp_Fill()
            wp_Clear()

        Catch ex As Exception
            ' Rolling back undoes the Employee update and every team and employee statement
            ' already sent in this transaction.
            ltxn_Quot.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Builds the fixed list of text fields the search can filter on, sorts it by caption and binds
    ''' it with nothing selected. cboSearchText_SelectionChangeCommitted tests these IDs, and ID 0,
    ''' shown as "(none)", disables the search text box.
    ''' </summary>
    Private Sub wp_FillSearchText()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Search As New DataTable
        Dim ldrw_Row As DataRow

        Try

            ' Columns added with no type default to String, so the IDs 0 to 6 are stored as text.
            ldt_Search.Columns.Add().ColumnName = "ID"
            ldt_Search.Columns.Add().ColumnName = "SearchByText"

            'Row-1
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 0
            ldrw_Row("SearchByText") = "(none)"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-1

            'Row-2
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 1
            ldrw_Row("SearchByText") = "Address"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-2

            'Row-3
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 2
            ldrw_Row("SearchByText") = "Telephone"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-3

            'Row-4
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 3
            ldrw_Row("SearchByText") = "Mobile"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-4

            'Row-5
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 4
            ldrw_Row("SearchByText") = "Email"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-5

            'Row-6
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 5
            ldrw_Row("SearchByText") = "Notes"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-6

            'Row-7
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 6
            ldrw_Row("SearchByText") = "Login Name"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-7

            ldt_Search.DefaultView.Sort = "SearchByText ASC"
            ' ToTable copies the rows in sorted order into a new table, which replaces the
            ' unsorted one, so the combo lists the captions alphabetically.
            ldt_Search = ldt_Search.DefaultView.ToTable

            cboSearchText.DataSource = ldt_Search
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' Binding selects the first item, so the index is reset to -1 to leave the search
            ' unset until the user picks a field.
            cboSearchText.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the list of combo-based search fields in the same way as wp_FillSearchText. Profile
    ''' (ID 1) is always added, and Coordinator (ID 2) is added only when lg_Edition is 5.
    ''' cboSearchCombo_SelectionChangeCommitted uses these IDs to load profiles or active employees
    ''' into the value list.
    ''' </summary>
    Private Sub wp_FillSearchCombo()
        Dim ldt_Search As New DataTable
        Dim ldrw_Row As DataRow

        Me.Cursor = Cursors.WaitCursor
        Try

            ldt_Search.Columns.Add().ColumnName = "ID"
            ldt_Search.Columns.Add().ColumnName = "SearchByCombo"

            'Row-1
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 0
            ldrw_Row("SearchByCombo") = "(none)"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-1

            'Row-2
            ldrw_Row = ldt_Search.NewRow()
            ldrw_Row("ID") = 1
            ldrw_Row("SearchByCombo") = "Profile"
            ldt_Search.Rows.Add(ldrw_Row)
            ldrw_Row = Nothing
            'End of Row-2

            'Row-3 Edition = Corporate
            If modLogin.lg_Edition = 5 Then
                ldrw_Row = ldt_Search.NewRow()
                ldrw_Row("ID") = 2
                ldrw_Row("SearchByCombo") = "Coordinator"
                ldt_Search.Rows.Add(ldrw_Row)
                ldrw_Row = Nothing
            End If
            'End of Row-3

            ldt_Search.DefaultView.Sort = "SearchByCombo ASC"
            ldt_Search = ldt_Search.DefaultView.ToTable

            ' Editions 2, 3, 4 and 7 pass the table and the value 2 to gp_RemoveRow_SearchCombo.
            ' Editions 1 and 5 leave the table as built.
            Select Case modLogin.lg_Edition

                Case 2
                    BasCommon.gp_RemoveRow_SearchCombo(ldt_Search, 2)
                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(ldt_Search, 2)
                Case 4
                    BasCommon.gp_RemoveRow_SearchCombo(ldt_Search, 2)
                Case 7
                    BasCommon.gp_RemoveRow_SearchCombo(ldt_Search, 2)
            End Select


            cboSearchCombo.DataSource = ldt_Search
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


#Region " Method wp_Fill"
    ''' <summary>
    ''' Binds the profile combo from an edition-specific query, then fills the show-customer combo,
    ''' the employee grid and the designation combo in that order. wp_Edit calls this method after a
    ''' successful save.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_Sql As String = Nothing
        Me.Cursor = Cursors.WaitCursor

        Try

            ' These are the same edition rules as in wp_FillSearch_Profile, so the profile combo
            ' and the profile search list offer the same profiles.
            Select Case modLogin.lg_Edition
                Case 1, 2, 3 ' SR - 16299 exclude - Employee REference & Coordinator item in profile
                    ls_Sql = "SELECT profID,profName FROM Profile WHERE ProfID NOT IN(14,15)"
                Case 4, 7  'SR- 14573
                    ls_Sql = "SELECT profID,profName FROM Profile  WHERE profID NOT IN(14,16) "
                Case 5 ' SR - 16299 Include all items
                    ls_Sql = "SELECT profID,profName FROM Profile"
            End Select

            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"
            ' The first item that binding selects is cleared, so a new entry does not start with a
            ' profile already chosen.
            If cboProfile.Items.Count > 0 Then
                cboProfile.SelectedIndex = -1
            End If


            wp_FillCboShowCustomer()

            Call wp_fillgrdEmployee()

            Call wp_fillCboDesignation()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
    ''' <summary>
    ''' Only employees whose empIsActive matches ClsValueParser.BooleanValue(True) are loaded, and
    ''' they replace whatever the search value list held before.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee()
        Dim ls_Sql As String
        Dim ldt_Emp As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try

            ls_Sql = "SELECT empID,empName from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True)
            ldt_Emp = clsDataStore.Access.FillStatement(ls_Sql)

            'Search Combo
            cboSearchValue.DataSource = ldt_Emp
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            ' The selection is cleared so that no employee filter applies until one is picked.
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Returns a newline-separated list with one "- " line per module. Edition 5 gives four lines,
    ''' editions 1 to 4 and 7 give only "- Quotation", and any other edition gives an empty string.
    ''' If an exception occurs, the message is shown and the function returns Nothing.
    ''' </summary>
    Private Function wf_UsedInModules() As String
        Dim ls_Modules As String = ""
        Try
            Select Case modLogin.lg_Edition
                Case 1, 2, 3
                    ls_Modules = "- Quotation"
                Case 4, 7  'SR- 14573
                    ls_Modules = "- Quotation"
                Case 5
                    ls_Modules = "- Team" & vbNewLine & "- Team Employee" & vbNewLine & "- Adhoc Team" & vbNewLine & "- Quotation"
            End Select
            Return ls_Modules
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Function
    ''' <summary>
    ''' Fills the show-customer combo with the sysChild rows whose syspID is 3, leaving out syscID
    ''' 10. A " - NONE - " row with ID '0' is added, and the list is sorted by name.
    ''' </summary>
    Private Sub wp_FillCboShowCustomer()

        Dim ls_SQL As String

        Me.Cursor = Cursors.WaitCursor
        'SR-19138
        Try
            ' The NONE part selects one row for each sysChild row, and UNION removes the
            ' duplicates, so it appears once. If sysChild is empty, no NONE row is produced.
            ls_SQL = " SELECT syscID,syscName FROM sysChild WHERE syspID = " & 3 & _
                " and syscID not in (10) UNION " & _
                "SELECT '0',' - NONE - ' FROM sysChild ORDER BY syscName "
            cboShowCustomer.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboShowCustomer.DisplayMember = "syscName"
            cboShowCustomer.ValueMember = "syscID"
            ' The selection is cleared, so a combo left empty is saved as 0 by wp_Edit.
            If cboShowCustomer.Items.Count > 0 Then
                cboShowCustomer.SelectedIndex = -1
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
End Class
