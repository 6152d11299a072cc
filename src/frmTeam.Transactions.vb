Imports SpinsoKey.Component

Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Transaction"
    ''' <summary>
    ''' Saves the form as a new team in one transaction: the Team row first, then its member,
    ''' product and brand rows. The value returned by the Team insert becomes the tID of every child
    ''' row.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

        Dim TM As New clsDataStore.Access.Transaction
        Dim row As DataRow
        Dim tr As DataRow

        Dim lo_date As String
        Dim lo_type As Long
        Dim ls_empid As String
        Dim ls_remarks As String
        Dim ll_id As Long
        Dim ll_recentid As Long
        Dim lb_show_all_product As Boolean
        Dim lb_show_all_brand As Boolean
        Dim lo_Remarks As String

        Dim ls_reportname As String
        Dim ls_reportaddress As String
        Dim ls_reportcontact As String
        Dim ls_reporttaxno As String

        Try
            ' The date part is written as a quoted literal in yyyy-MM-dd form, so the time of day
            ' on the picker is dropped.
            lo_date = "'" & Format(dtpCreatedOn.Value.Date, "yyyy-MM-dd") & "'"


            If (txtTeamName.Text = "") Then
                lo_Remarks = ""
            Else
                ' Holds the team name despite its variable name. Doubling each single quote keeps
                ' the text inside its quoted SQL literal, so "O'Neil " is stored as O'Neil. Trim
                ' runs after the replace, so only outer spaces are removed.
                lo_Remarks = Trim(txtTeamName.Text.Replace("'", "''"))
            End If

            If IsNothing(cboOwner.SelectedValue) Then
                ' With no owner chosen, the string "0" is stored, quoted like any selected ID.
                ls_empid = 0
            Else
                ls_empid = cboOwner.SelectedValue
            End If

            If (txtRemarks.Text = "") Then
                ls_remarks = ""
            Else
                ls_remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If IsNothing(cboType.SelectedValue) Then
                lo_type = 0
            Else
                lo_type = cboType.SelectedValue
            End If

            ' CheckState converts as Unchecked 0 to False, while Checked 1 and Indeterminate 2
            ' both give True.
            lb_show_all_product = CBool(chkShowAllProducts.CheckState)

            lb_show_all_brand = CBool(chkShowAllBrands.CheckState)

            If txtReportName.Text = "" Then
                ls_reportname = ""
            Else
                ls_reportname = Trim(txtReportName.Text.Replace("'", "''"))
            End If

            If txtReportAddress.Text = "" Then
                ls_reportaddress = ""
            Else
                ls_reportaddress = Trim(txtReportAddress.Text.Replace("'", "''"))
            End If

            If txtReportContact.Text = "" Then
                ls_reportcontact = ""
            Else
                ls_reportcontact = Trim(txtReportContact.Text.Replace("'", "''"))
            End If

            If txtReportTaxNo.Text = "" Then
                ls_reporttaxno = ""
            Else
                ls_reporttaxno = Trim(txtReportTaxNo.Text.Replace("'", "''"))
            End If



            TM.BeginTransaction()

            ' chkIsActive.CheckState is concatenated as its numeric value, so a checked box writes
            ' '1' and an unchecked one '0'. wl_TeamID must be set here before the child loops,
            ' because they read it for tID.
            wl_TeamID = TM.InsertStatement(" INSERT INTO Team(tName, empID, tCreatedDate, tRemarks,tIsActive,tType_usrcID,tShowAllProduct,tShowAllBrand,tReportName,tReportAddress,tReportContact,tReportTaxNo) VALUES('" & lo_Remarks & "', '" & ls_empid & "'," & " " & lo_date & ", '" & ls_remarks & "','" & chkIsActive.CheckState & "'," & lo_type & "," & " " & ClsValueParser.BooleanValue(lb_show_all_product) & "," & ClsValueParser.BooleanValue(lb_show_all_brand) & "," & " '" & ls_reportname & "','" & ls_reportaddress & "','" & ls_reportcontact & "','" & ls_reporttaxno & "' )")

            For Each row In odt_TeamMembers.Rows

                ' Only rows flagged IsDirty are written. Rows loaded by wp_Retrieve arrive with
                ' IsDirty 0 and are skipped. A row both added and then flagged IsDeleted is never
                ' inserted.
                If row("IsDirty") = True Then
                    If row("IsDeleted") = False Then
                        ll_id = TM.InsertStatement(" INSERT INTO TeamEmployee(tID,empID) VALUES('" & wl_TeamID & "','" & row("empID") & "')")
                    End If
                End If

            Next

            For Each tr In wo_TeamProducts.Rows
                If tr("IsDirty") = True Then
                    Dim prodid As Long = tr("prodID")
                    If tr("IsDeleted") = False Then
                        Dim query = "INSERT INTO TeamProducts(tID,prodID) VALUES(" & wl_TeamID & "," & prodid & ")"
                        ll_recentid = TM.InsertStatement(query)
                    End If
                End If
            Next

            For Each tr In wo_TeamBrands.Rows
                If tr("IsDirty") = True Then
                    Dim bndid As Long = tr("bndID")
                    If tr("IsDeleted") = False Then
                        Dim query = "INSERT INTO TeamBrands(tID,bndID) VALUES(" & wl_TeamID & "," & bndid & ")"
                        ll_recentid = TM.InsertStatement(query)
                    End If
                End If
            Next

            ' Commit comes before the refresh, so wp_Fill already reads the new team.
            TM.CommitTransaction()
            MsgBox("Team Saved.", MsgBoxStyle.Information, "QuotationTracker")

            ' wp_Fill reloads the team grid and owner combos, then wp_Clear resets the entry
            ' fields and sets wl_TeamID back to 0.
            wp_Fill()
            wp_Clear()

        Catch ex As Exception
            ' Any failure after BeginTransaction undoes the Team row and all child rows written so
            ' far, so no partial team is left.
            TM.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the edited team identified by wl_TeamID, which wp_Retrieve must have set. It then
    ''' applies each dirty member, product and brand row as a delete, insert or update inside the
    ''' same transaction.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim TM As New clsDataStore.Access.Transaction
        Dim row As DataRow
        Dim tr As DataRow

        Dim lo_date As String
        Dim lo_type As Long
        Dim ls_empid As String
        Dim lb_Show_all_products As Boolean
        Dim lb_show_all_brands As Boolean
        Dim ls_remarks As String
        Dim ll_id As Long
        Dim ll_recentid As Long
        Dim lo_Remarks As String
        Dim sql As String

        Dim ls_reportname As String
        Dim ls_reportaddress As String
        Dim ls_reportcontact As String
        Dim ls_reporttaxno As String

        Try

            lo_date = "'" & Format(dtpCreatedOn.Value.Date, "yyyy-MM-dd") & "'"

            If (txtTeamName.Text = "") Then
                lo_Remarks = ""
            Else
                lo_Remarks = Trim(txtTeamName.Text.Replace("'", "''"))
            End If

            If IsNothing(cboOwner.SelectedValue) Then
                ls_empid = 0
            Else
                ls_empid = cboOwner.SelectedValue
            End If

            If (txtRemarks.Text = "") Then
                ls_remarks = ""
            Else
                ls_remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If IsNothing(cboType.SelectedValue) Then
                lo_type = 0
            Else
                lo_type = cboType.SelectedValue
            End If

            lb_Show_all_products = CBool(chkShowAllProducts.CheckState)

            lb_show_all_brands = CBool(chkShowAllBrands.CheckState)

            If txtReportName.Text = "" Then
                ls_reportname = ""
            Else
                ls_reportname = Trim(txtReportName.Text.Replace("'", "''"))
            End If

            If txtReportAddress.Text = "" Then
                ls_reportaddress = ""
            Else
                ls_reportaddress = Trim(txtReportAddress.Text.Replace("'", "''"))
            End If

            If txtReportContact.Text = "" Then
                ls_reportcontact = ""
            Else
                ls_reportcontact = Trim(txtReportContact.Text.Replace("'", "''"))
            End If

            If txtReportTaxNo.Text = "" Then
                ls_reporttaxno = ""
            Else
                ls_reporttaxno = Trim(txtReportTaxNo.Text.Replace("'", "''"))
            End If

            TM.BeginTransaction()

            ' The WHERE on wl_TeamID means a cleared form, where wl_TeamID is 0, updates no Team
            ' row.
            TM.UpdateStatement(" UPDATE Team SET tName='" & lo_Remarks & "'," & " empID = '" & ls_empid & "'," & " tCreatedDate = " & lo_date & "," & " tRemarks ='" & ls_remarks & "'," & " tIsActive = '" & chkIsActive.CheckState & "'," & " tType_usrcID=" & lo_type & "," & " tShowAllProduct= " & ClsValueParser.BooleanValue(lb_Show_all_products) & ", " & " tShowAllBrand= " & ClsValueParser.BooleanValue(lb_show_all_brands) & ", " & " tReportName= '" & ls_reportname & "'," & " tReportAddress= '" & ls_reportaddress & "'," & " tReportContact= '" & ls_reportcontact & "'," & " tReportTaxNo= '" & ls_reporttaxno & "'" & " WHERE tID = " & wl_TeamID)


            'Team Members

            For Each row In odt_TeamMembers.Rows

                If row("IsDirty") = True Then

                    ' tID tells stored from new member rows. Rows loaded by wp_Retrieve carry the
                    ' team's tID, while rows added on the form keep the column default 0. A
                    ' deleted row with tID 0 was never stored, so nothing is sent for it.
                    If row("IsDeleted") = True Then
                        If row("tID") > 0 Then
                            ' Stored members are addressed by teID, their own key, not by the team
                            ' ID.
                            TM.DeleteStatement("DELETE FROM TeamEmployee WHERE teID = " & row("teID"))
                        End If
                    Else
                        If row("tID") = 0 Then
                            ll_id = TM.InsertStatement(" INSERT INTO TeamEmployee(tID,empID) VALUES('" & wl_TeamID & "','" & row("empID") & "')")
                        ElseIf row("tID") > 0 Then
                            ' A dirty stored row is rewritten in place with its current empID,
                            ' keeping its teID.
                            TM.UpdateStatement(" UPDATE TeamEmployee SET tID = '" & row("tID") & "'," & " empID = '" & row("empID") & "'" & " WHERE teID = " & row("teID") & " ")
                        End If
                    End If
                End If

            Next

            'Team Products

            For Each tr In wo_TeamProducts.Rows
                If tr("IsDirty") = True Then
                    ' The product ID is read once here and shared by the insert and update
                    ' branches below.
                    Dim prodid As Long = tr("prodID")
                    If tr("IsDeleted") = True Then
                        ' tpID 0 marks a product row not yet stored, and a positive tpID marks a
                        ' row loaded with its key. Deletes and updates therefore touch only rows
                        ' that exist in TeamProducts.
                        If tr("tpID") > 0 Then
                            sql = "DELETE FROM TeamProducts WHERE tpID = " & tr("tpID")
                            TM.DeleteStatement(sql)
                        End If
                    Else
                        If tr("tpID") = 0 Then
                            Dim query = "INSERT INTO TeamProducts(tID,prodID) VALUES(" & wl_TeamID & "," & prodid & ")"
                            ll_recentid = TM.InsertStatement(query)
                        ElseIf tr("tpID") > 0 Then
                            sql = "UPDATE TeamProducts SET tID = " & wl_TeamID & ","
                            sql &= "prodID = " & prodid & ""
                            sql &= " WHERE tpID = " & tr("tpID") & " "
                            TM.UpdateStatement(sql)
                        End If
                    End If
                End If
            Next

            For Each tr In wo_TeamBrands.Rows
                If tr("IsDirty") = True Then
                    Dim bndid As Long = tr("bndID")
                    If tr("IsDeleted") = True Then
                        ' Brands follow the same rule as products, with tbID as the stored-row
                        ' key.
                        If tr("tbID") > 0 Then
                            sql = "DELETE FROM TeamBrands WHERE tbID = " & tr("tbID")
                            TM.DeleteStatement(sql)
                        End If
                    Else
                        If tr("tbID") = 0 Then
                            Dim query = "INSERT INTO TeamBrands(tID,bndID) VALUES(" & wl_TeamID & "," & bndid & ")"
                            ll_recentid = TM.InsertStatement(query)
                        ElseIf tr("tbID") > 0 Then
                            sql = "UPDATE TeamBrands SET tID = " & wl_TeamID & ","
                            sql &= "bndID = " & bndid & ""
                            sql &= " WHERE tbID = " & tr("tbID") & " "
                            TM.UpdateStatement(sql)
                        End If
                    End If
                End If
            Next

            ' Commit happens only after all three loops succeed. A failure in the brand loop also
            ' rolls back the Team update and the member changes.
            TM.CommitTransaction()
            MsgBox("Team Saved.", MsgBoxStyle.Information, "QuotationTracker")

            wp_Fill()
            wp_Clear()

        Catch ex As Exception
            TM.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Removes the team identified by wl_TeamID together with its member, product and brand links,
    ''' all in one transaction.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

        Dim TM As New clsDataStore.Access.Transaction
        Dim li_affected As Integer

        Try

            TM.BeginTransaction()

            ' Child rows are deleted before the Team row, so no link row is left pointing at a
            ' removed team.
            li_affected = TM.DeleteStatement(" DELETE FROM TeamEmployee WHERE tID=" & wl_TeamID)

            li_affected = TM.DeleteStatement(" DELETE FROM TeamProducts WHERE tID=" & wl_TeamID)

            li_affected = TM.DeleteStatement(" DELETE FROM TeamBrands WHERE tID=" & wl_TeamID)

            ' li_affected is overwritten after each statement, so only the count from this Team
            ' delete decides what follows.
            li_affected = TM.DeleteStatement("DELETE FROM Team WHERE tID=" & wl_TeamID)

            TM.CommitTransaction()

            ' When no Team row matched, for example because wl_TeamID is 0, the commit still runs
            ' but no message is shown and the form is not refreshed.
            If li_affected > 0 Then
                MsgBox("Team Deleted.", MsgBoxStyle.Information)
                wp_Fill()
                wp_Clear()
            End If

        Catch ex As Exception
            TM.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Loads the team grid and both owner combos. It is called after each save or delete, and from
    ''' wp_Clear when the owner list was extended.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        Dim ls_sql As String

        Try

            ' Only active teams are listed, ordered by name. The column order tID, tName, empID,
            ' tCreatedDate, empName, tIsActive matches the positions styled in wp_AddTableStyles:
            ' 0 and 2 hidden, 1 name, 3 created, 4 owner, 5 active.
            ls_sql = " SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate," & "Employee.empName, Team.tIsActive " & " FROM Team LEFT JOIN Employee" & " ON Team.empID = Employee.empID " & " WHERE Team.tIsActive =" & ClsValueParser.BooleanValue(True) & " order by team.tname"

            grdTeam.DataSource = clsDataStore.Access.FillStatement(ls_sql)

            ls_sql = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"

            ' Rebinding replaces any row that wp_SetCboOwnerAssignTo appended for an owner missing
            ' from the active list.
            cboOwner.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboOwner.DisplayMember = "empName"
            cboOwner.ValueMember = "empID"
            If cboOwner.Items.Count > 0 Then
                ' Selecting index 0 and then -1 leaves the combo blank after binding instead of
                ' showing the first employee.
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If


            ' The same query is run again, so the search combo gets its own DataTable and its
            ' selection stays independent of cboOwner.
            cboSOwnerName.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSOwnerName.DisplayMember = "empName"
            cboSOwnerName.ValueMember = "empID"
            If cboSOwnerName.Items.Count > 0 Then
                cboSOwnerName.SelectedIndex = 0
                cboSOwnerName.SelectedIndex = -1
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to a blank new-team state and reloads combos that wp_Retrieve extended.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

        Try

            ' wl_TeamID is the key that wp_Edit and wp_Delete use in their WHERE clauses, so
            ' resetting it detaches the form from the last selected team.
            wl_TeamID = 0
            ' Removes every member row, including those only hidden by the IsDeleted filter, while
            ' the table's schema and grid binding stay in place.
            odt_TeamMembers.Clear()

            txtTeamName.Text = ""
            txtRemarks.Text = ""
            dtpCreatedOn.Value = Today

            If cboOwner.Items.Count > 0 Then
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If

            ' New teams start as active.
            chkIsActive.CheckState = CheckState.Checked

            txtTeamName.Focus()

            cboType.SelectedIndex = -1

            errProvider.SetError(txtTeamName, "")
            errProvider.SetError(cboOwner, "")
            errProvider.SetError(grdTeamMember, "")
            errProvider.SetError(grdTeam, "")
            errProvider.SetError(grdProducts, "")
            errProvider.SetError(grdBrands, "")

            ' The flag is set only when wp_SetCboOwnerAssignTo appended an owner missing from the
            ' list. wp_Fill then rebuilds the list from active employees, and the flag is reset so
            ' later clears skip the reload.
            If wb_Reload_AssignEmp = True Then
                wp_Fill()
                wb_Reload_AssignEmp = False
            End If

            ' Set by wp_SetCboTeamType when it appended a stored type to cboType. The type list is
            ' reloaded once and the flag reset.
            If wb_Reload_Type Then
                wp_FillCombo_TeamType()
                wb_Reload_Type = False
            End If

            wo_TeamProducts.Clear()

            wo_TeamBrands.Clear()
            chkShowAllProducts.Checked = False
            chkShowAllBrands.Checked = False
            chkControlPanel.Checked = False

            txtReportName.Text = ""
            txtReportAddress.Text = ""
            txtReportContact.Text = ""
            txtReportTaxNo.Text = ""

            ' Edition 5 runs wp_TotalCount after the product and brand lists are emptied, as
            ' wp_Retrieve does after filling them.
            If (modLogin.lg_Edition = 5) Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

End Class
