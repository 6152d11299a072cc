Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Gathers the form fields and the contact rows in wodt_CustomerContact, then writes one
    ''' Customer row and one CustomerContact row per contact inside a single transaction, so either
    ''' all of them are stored or, on any exception, none are.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim _REDt As DataRow
        Dim _Command, _CusName, _CusContactPerson, _CusRemarks, _CusAddress, _CusTitle, _CusEmailID, _CusWebsite, _CusTelephone, _CusDesignation, _CusFaxNo, _CusTax As String
        Dim _Trans As New clsDataStore.Access.Transaction
        Dim _CusID As Long

        Dim _TypeID As Long
        Dim _RegionID As Long
        Dim _TeamID As Long
        Try
            ' The transaction opens before any field is read, so an error while reading a combo
            ' value also reaches the rollback in the Catch.
            _Trans.BeginTransaction()

            ' Each text value has its single quotes doubled and is trimmed before it goes inside a
            ' quoted SQL literal, e.g. an entered "O'Neil " becomes O''Neil.
            If txtCusName.Text = "" Then
                _CusName = ""
            Else
                _CusName = Trim(Replace(txtCusName.Text, "'", "''"))
            End If

            If txtContactPerson.Text = "" Then
                _CusContactPerson = ""
            Else
                _CusContactPerson = Trim(Replace(txtContactPerson.Text, "'", "''"))
            End If

            If txtCusAddress.Text = "" Then
                _CusAddress = ""
            Else
                _CusAddress = Trim(Replace(txtCusAddress.Text, "'", "''"))
            End If

            If txtCusTelephone.Text = "" Then
                _CusTelephone = ""
            Else
                _CusTelephone = Trim(Replace(txtCusTelephone.Text, "'", "''"))
            End If

            ' The mobile number text is held in _CusDesignation and written to the cusmobileno
            ' column. The contact loop below reuses the same variable for each contact's
            ' designation.
            If txtCusMobileNo.Text = "" Then
                _CusDesignation = ""
            Else
                _CusDesignation = Trim(Replace(txtCusMobileNo.Text, "'", "''"))
            End If

            If txtCusEmail.Text = "" Then
                _CusEmailID = ""
            Else
                _CusEmailID = Trim(Replace(txtCusEmail.Text, "'", "''"))
            End If

            If txtCusWebsite.Text = "" Then
                _CusWebsite = ""
            Else
                _CusWebsite = Trim(Replace(txtCusWebsite.Text, "'", "''"))
            End If

            ' A combo with no selection has a SelectedValue of Nothing, which is stored as 0.
            ' After wp_Fill or wp_Clear no item is selected, so an untouched type, region or team
            ' combo saves 0.
            If IsNothing(cboCustomerType.SelectedValue) Then
                _TypeID = 0
            Else
                _TypeID = cboCustomerType.SelectedValue
            End If

            If IsNothing(cboRegion.SelectedValue) Then
                _RegionID = 0
            Else
                _RegionID = cboRegion.SelectedValue
            End If
            If txtFaxNo.Text = "" Then
                _CusFaxNo = ""
            Else
                _CusFaxNo = Trim(Replace(txtFaxNo.Text, "'", "''"))
            End If
            If IsNothing(cboTeam.SelectedValue) Then
                _TeamID = 0
            Else
                _TeamID = cboTeam.SelectedValue
            End If
            If txtRemarks.Text = "" Then
                _CusRemarks = ""
            Else
                _CusRemarks = Trim(Replace(txtRemarks.Text, "'", "''"))
            End If
            ' Only this check trims before comparing, so a tax entry of spaces gives "". The other
            ' fields reach the same result because their Trim runs afterwards.
            If Trim(txtTax.Text) = "" Then
                _CusTax = ""
            Else
                _CusTax = Trim(Replace(txtTax.Text, "'", "''"))
            End If
            ' The ID values are written unquoted and the text values quoted. cusIsActive gets CInt
            ' of the check state: 0 for Unchecked, 1 for Checked, 2 for Indeterminate. The value
            ' InsertStatement returns is kept in wl_CusID and used as cusID for every contact row
            ' inserted below.
            wl_CusID = _Trans.InsertStatement("INSERT INTO Customer " & _
                                              "(cusname,cusaddress,custelno,cusmobileno,cusemail,cuswebsite,custype_usrcid,cusRegion_usrcID,cusContactPerson,cusFaxNo,cusRemarks,cusIsActive,cusTax,tID) " & _
                                              "VALUES('" & _CusName & "','" & _CusAddress & "','" & _CusTelephone & "','" & _CusDesignation & "','" & _CusEmailID & "','" & _CusWebsite & "'," & _
                                              _TypeID & "," & _RegionID & ",'" & _CusContactPerson & "','" & _CusFaxNo & "','" & _CusRemarks & "','" & CInt(chkIsActive.CheckState) & "','" & _CusTax & "'," & _TeamID & ")")

            ' The customer variables are reused for each contact row, so inside the loop they hold
            ' contact values. cConMobile goes into _CusTelephone and cConTelephone into _CusFaxNo,
            ' and both go back out to the matching contact columns.
            For Each _REDt In wodt_CustomerContact.Rows
                ' A null in any of these columns cannot be assigned to a String and throws. That
                ' rolls back the customer row inserted above as well.
                _CusTitle = _REDt.Item("cConName")
                _CusTitle = Trim(Replace(_CusTitle, "'", "''"))

                _CusDesignation = _REDt.Item("cConDesignation")
                _CusDesignation = Trim(Replace(_CusDesignation, "'", "''"))

                _CusTelephone = _REDt.Item("cConMobile")
                _CusTelephone = Trim(Replace(_CusTelephone, "'", "''"))

                _CusFaxNo = _REDt.Item("cConTelephone")
                _CusFaxNo = Trim(Replace(_CusFaxNo, "'", "''"))

                _CusEmailID = _REDt.Item("cConEmailID")
                _CusEmailID = Trim(Replace(_CusEmailID, "'", "''"))

                _CusAddress = _REDt.Item("cConAddress")
                _CusAddress = Trim(Replace(_CusAddress, "'", "''"))

                ' Rows flagged IsDeleted are skipped, because a new customer has no stored
                ' contacts to remove.
                If _REDt.Item("IsDeleted") = False Then
                    _Command = " INSERT INTO CustomerContact" & _
                                "(cusID,cConName,cConDesignation,cConMobile,cConTelephone, cConEmailID,cConAddress) " & _
                                "VALUES(" & _
                                wl_CusID & _
                                ",'" & _CusTitle & "'" & _
                                ",'" & _CusDesignation & "'" & _
                                ",'" & _CusTelephone & "'" & _
                                ", '" & _CusFaxNo & "'" & _
                                ",'" & _CusEmailID & "'" & _
                                ",'" & _CusAddress & "'" & _
                                ")"

                    _CusID = _Trans.InsertStatement(_Command)
                End If
            Next

            ' The commit comes after the last contact insert. This method neither refreshes the
            ' grid nor shows a message on success.
            _Trans.CommitTransaction()

        Catch ex As Exception
            _Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry controls, the contact rows and the error marks so the form is ready for a
    ''' new customer, and refills the lists that other forms have flagged for reload.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtCusName.Text = ""
            txtCusAddress.Text = ""
            txtCusEmail.Text = ""
            txtCusWebsite.Text = ""
            txtCusTelephone.Text = ""
            txtCusMobileNo.Text = ""
            txtContactPerson.Text = ""
            txtFaxNo.Text = ""
            txtRemarks.Text = ""
            txtTax.Text = ""
            ' A new entry starts as active.
            chkIsActive.CheckState = CheckState.Checked
            ' wp_Edit and wp_Delete use wl_CusID in their WHERE clauses, so after a clear they no
            ' longer point at the customer that was shown.
            wl_CusID = 0

            ' The index is reset only when the list has items.
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = -1
            End If

            If cboCustomerType.Items.Count > 0 Then
                cboCustomerType.SelectedIndex = -1
            End If
            ' The team combo and the team count are handled only when lg_Edition is 5.
            If lg_Edition = 5 Then
                cboTeam.SelectedIndex = -1
            End If
            txtCusName.Focus()
            ' Clear empties wodt_CustomerContact, so the next wp_Add or wp_Edit loop starts with
            ' no contacts.
            wodt_CustomerContact.Clear()
            wp_CheckRightsOnLoad()
            errProvider.SetError(txtCusName, "")
            errProvider.SetError(cboCustomerType, "")
            errProvider.SetError(cboRegion, "")
            errProvider.SetError(txtCusEmail, "")
            errProvider.SetError(grdCustomerContact, "")
            errProvider.SetError(grdCustomer, "")
            errProvider.SetError(txtCusMobileNo, "")

            ' Either flag triggers a full wp_Fill, which rebinds the grid and both lists. If both
            ' flags are set, wp_Fill runs twice. Each flag is reset so the next clear skips the
            ' reload.
            If wb_Reload_Region Then
                wp_Fill()
                wb_Reload_Region = False
            End If

            If wb_Reload_Type Then
                wp_Fill()
                wb_Reload_Type = False
            End If
            If lg_Edition = 5 Then
                If wb_Reload_Team Then
                    wp_Fill_Combo_Team()
                    wb_Reload_Team = False
                End If
            End If
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the customer held in wl_CusID and all of its contacts in one transaction, then
    ''' refreshes the grid and clears the form only after the commit.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim _Command As String
        Dim _Trans As New clsDataStore.Access.Transaction

        Try
            _Trans.BeginTransaction()

            ' Both deletes share the transaction, so a failure in the second also undoes the
            ' first.
            _Command = " DELETE FROM Customer" & _
                        " WHERE cusID=" & wl_CusID
            _Trans.DeleteStatement(_Command)

            _Command = " DELETE FROM CustomerContact" & _
                        " WHERE cusID=" & wl_CusID
            _Trans.DeleteStatement(_Command)

            _Trans.CommitTransaction()

            ' wp_Fill runs before wp_Clear so the grid no longer lists the deleted customer.
            ' wp_Clear then sets wl_CusID to 0 and empties the contacts.
            wp_Fill()
            wp_Clear()

            MsgBox("Customer Deleted.", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            _Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the customer held in wl_CusID, then goes through wodt_CustomerContact and deletes,
    ''' inserts or updates each contact by its IsDeleted flag and cConID, all in one transaction.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim _Command, _CustomerName, _CusContactPerson, _CusRemarks, _CustomerAddress, _CustomerContactTitle, _CustomerContactEmailID, _CusWebsite, _CustomerContactTelephone, _CustomerContactDesignation, _CusFaxNo, _CusTax As String
        Dim _Trans As New clsDataStore.Access.Transaction
        Dim _REDt As DataRow
        Dim _ConID As Long
        Dim _TypeID As Long
        Dim _RegionID As Long
        Dim _TeamID As Long
        Try
            If txtCusName.Text = "" Then
                _CustomerName = ""
            Else
                _CustomerName = Trim(Replace(txtCusName.Text, "'", "''"))
            End If

            If txtContactPerson.Text = "" Then
                _CusContactPerson = ""
            Else
                _CusContactPerson = Trim(Replace(txtContactPerson.Text, "'", "''"))
            End If

            If txtCusAddress.Text = "" Then
                _CustomerAddress = ""
            Else
                _CustomerAddress = Trim(Replace(txtCusAddress.Text, "'", "''"))
            End If

            If txtCusTelephone.Text = "" Then
                _CustomerContactTelephone = ""
            Else
                _CustomerContactTelephone = Trim(Replace(txtCusTelephone.Text, "'", "''"))
            End If

            If txtCusMobileNo.Text = "" Then
                _CustomerContactDesignation = ""
            Else
                _CustomerContactDesignation = Trim(Replace(txtCusMobileNo.Text, "'", "''"))
            End If

            If txtCusEmail.Text = "" Then
                _CustomerContactEmailID = ""
            Else
                _CustomerContactEmailID = Trim(Replace(txtCusEmail.Text, "'", "''"))
            End If

            If txtCusWebsite.Text = "" Then
                _CusWebsite = ""
            Else
                _CusWebsite = Trim(Replace(txtCusWebsite.Text, "'", "''"))
            End If

            If IsNothing(cboCustomerType.SelectedValue) Then
                _TypeID = 0
            Else
                _TypeID = cboCustomerType.SelectedValue
            End If

            If IsNothing(cboRegion.SelectedValue) Then
                _RegionID = 0
            Else
                _RegionID = cboRegion.SelectedValue
            End If

            If txtFaxNo.Text = "" Then
                _CusFaxNo = ""
            Else
                _CusFaxNo = Trim(Replace(txtFaxNo.Text, "'", "''"))
            End If

            If IsNothing(cboTeam.SelectedValue) Then
                _TeamID = 0
            Else
                _TeamID = cboTeam.SelectedValue
            End If

            If txtRemarks.Text = "" Then
                _CusRemarks = ""
            Else
                _CusRemarks = Trim(Replace(txtRemarks.Text, "'", "''"))
            End If
            If Trim(txtTax.Text) = "" Then
                _CusTax = ""
            Else
                _CusTax = Trim(Replace(txtTax.Text, "'", "''"))
            End If

            ' Unlike wp_Add, every field is read before the transaction opens.
            _Trans.BeginTransaction()

            ' Every column is overwritten, so an emptied field stores "" and an unselected combo
            ' stores 0 instead of keeping the old value.
            _Command = "Update Customer Set cusName='" & _CustomerName & "',cusAddress='" & _CustomerAddress & "',cusTelno='" & _CustomerContactTelephone & "',cusMobileno='" & _CustomerContactDesignation & "',cusEmail='" & _CustomerContactEmailID & "',cusWebsite='" & _CusWebsite & "',cusType_usrcID=" & _TypeID & ",cusRegion_usrcID=" & _RegionID & ",cusContactPerson='" & _CusContactPerson & "',cusFaxNo='" & _CusFaxNo & "',cusRemarks='" & _CusRemarks & "', cusIsActive = '" & CInt(chkIsActive.CheckState) & "', cusTax='" & _CusTax & "', tID=" & _TeamID & " Where cusID=" & wl_CusID
            _ConID = _Trans.UpdateStatement(_Command)

            For Each _REDt In wodt_CustomerContact.Rows
                _CustomerContactTitle = _REDt.Item("cConName")
                _CustomerContactTitle = Trim(Replace(_CustomerContactTitle, "'", "''"))

                _CustomerContactDesignation = _REDt.Item("cConDesignation")
                _CustomerContactDesignation = Trim(Replace(_CustomerContactDesignation, "'", "''"))

                _CustomerContactTelephone = _REDt.Item("cConMobile")
                _CustomerContactTelephone = Trim(Replace(_CustomerContactTelephone, "'", "''"))

                _CusFaxNo = _REDt.Item("cConTelephone")
                _CusFaxNo = Trim(Replace(_CusFaxNo, "'", "''"))

                _CustomerContactEmailID = _REDt.Item("cConEmailID")
                _CustomerContactEmailID = Trim(Replace(_CustomerContactEmailID, "'", "''"))

                _CustomerAddress = _REDt.Item("cConAddress")
                _CustomerAddress = Trim(Replace(_CustomerAddress, "'", "''"))

                ' IsDeleted True with cConID 12 runs DELETE WHERE cConID = 12. IsDeleted True with
                ' cConID 0 is a row that was never stored and is skipped. IsDeleted False with
                ' cConID 0 is inserted, and with cConID greater than 0 it is updated.
                If _REDt.Item("IsDeleted") = True Then
                    If _REDt.Item("cConID") > 0 Then
                        'Delete Customer For Edit.
                        _Command = "DELETE FROM CustomerContact WHERE cConID = " & _REDt.Item("cConID")
                        _Trans.DeleteStatement(_Command)
                    End If
                Else
                    ' A cConID of 0 marks a contact added on the form since the customer was
                    ' loaded. It is inserted under wl_CusID.
                    If _REDt.Item("cConID") = 0 Then
                        'Insert Customer.
                        _Command = "INSERT INTO CustomerContact" & _
                                   "(cusID,cConName,cConDesignation,cConMobile,cConTelephone,cConEmailID,cConAddress) " & _
                                   "VALUES(" & _
                                   wl_CusID & _
                                   ",'" & _CustomerContactTitle & "'" & _
                                   ",'" & _CustomerContactDesignation & "'" & _
                                   ",'" & _CustomerContactTelephone & "'" & _
                                   " ,'" & _CusFaxNo & "'" & _
                                   ",'" & _CustomerContactEmailID & "'" & _
                                   ",'" & _CustomerAddress & "'" & _
                                    ")"
                        _Command = _Trans.InsertStatement(_Command)
                    ElseIf _REDt.Item("cConID") > 0 Then
                        'Update Customer for Edit.
                        _Command = "UPDATE" & _
                                   " CustomerContact" & _
                                   " SET" & _
                                   " cusID = " & wl_CusID & "," & _
                                   " cConName = '" & _CustomerContactTitle & "'," & _
                                   " cConDesignation='" & _CustomerContactDesignation & "'," & _
                                   " cConMobile='" & _CustomerContactTelephone & "'," & _
                                   "cConTelephone ='" & _CusFaxNo & "'," & _
                                   " cConEmailID='" & _CustomerContactEmailID & "'," & _
                                   "cConAddress ='" & _CustomerAddress & "'" & _
                                   " " & _
                                   " WHERE cConID = " & _REDt.Item("cConID") & " "
                        ' The update rewrites every contact column and sets cusID again from
                        ' wl_CusID.
                        _Trans.UpdateStatement(_Command)
                    End If
                End If
            Next

            ' The commit comes after all contact changes, so a failure on any row rolls back the
            ' customer update too.
            _Trans.CommitTransaction()

        Catch ex As Exception
            _Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the customer grid and the type and region lists from the database. When lg_Edition is
    ''' 5 it also joins the Team table and fills the team list.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim _Command As String
        Try
            If lg_Edition = 5 Then
                _Command = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo, cusMobileNo,typ.usrcName AS [Customer Type],usr.usrcName AS [Region],cusFaxNo,cusRemarks,cusIsActive,Team.tName " & _
                " FROM ((Customer LEFT JOIN usrChild AS usr ON Customer.cusRegion_usrcID = usr.usrcID)" & _
                " LEFT JOIN usrChild AS typ ON Customer.cusType_usrcID = typ.usrcID)" & _
                " LEFT JOIN Team ON Team.tID=Customer.tID ORDER BY CusName asc"
            Else
                ' Outside lg_Edition 5 an empty Team column takes the place of Team.tName, so the
                ' grid gets a team column in both cases.
                _Command = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo, cusMobileNo,typ.usrcName AS [Customer Type],usr.usrcName AS [Region],cusFaxNo,cusRemarks,cusIsActive,'' AS Team " & _
                " FROM (Customer LEFT JOIN usrChild AS usr ON Customer.cusRegion_usrcID = usr.usrcID)" & _
                " LEFT JOIN usrChild AS typ ON Customer.cusType_usrcID = typ.usrcID ORDER BY CusName asc"
            End If
            ' The grid is bound straight to the table FillStatement returns, so each call replaces
            ' the earlier rows.
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(_Command)

            ' Customer types are the active usrChild rows under usrpID 1 and regions those under
            ' usrpID 8, each sorted by name. The active test value comes from
            ' ClsValueParser.BooleanValue.
            _Command = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & 1 _
                           & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            cboCustomerType.DataSource = clsDataStore.Access.FillStatement(_Command)
            cboCustomerType.DisplayMember = "usrcName"
            cboCustomerType.ValueMember = "usrcID"
            ' Setting index 0 and then -1 leaves no item selected, so SelectedValue is Nothing and
            ' wp_Add or wp_Edit store 0 until the user picks a type.
            If cboCustomerType.Items.Count > 0 Then
                cboCustomerType.SelectedIndex = 0
                cboCustomerType.SelectedIndex = -1
            End If
            _Command = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID =" & 8 _
                            & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"

            cboRegion.DataSource = clsDataStore.Access.FillStatement(_Command)
            cboRegion.DisplayMember = "usrcName"
            cboRegion.ValueMember = "usrcID"
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = 0
                cboRegion.SelectedIndex = -1
            End If

            ' The team list is refilled only when lg_Edition is 5, which matches the join above.
            If lg_Edition = 5 Then
                wp_Fill_Combo_Team()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the search-field list in memory with fixed IDs 0 to 9, sorts it by its text, removes
    ''' entries by edition and binds it to cboSearchText with no item selected.
    ''' </summary>
    Private Sub wp_FillSearchText()
        Me.Cursor = Cursors.WaitCursor

        Dim _NewRow As DataRow
        Dim _SearchByDt As New DataTable

        Try
            _SearchByDt.Columns.Add.ColumnName = "ID"
            _SearchByDt.Columns.Add.ColumnName = "SearchByText"

            'TABLE FIELDS
            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 0
            _NewRow.Item("SearchByText") = "(none)"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 1
            _NewRow.Item("SearchByText") = "Contact Person"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 2
            _NewRow.Item("SearchByText") = "Address"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 3
            _NewRow.Item("SearchByText") = "Telephone"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 4
            _NewRow.Item("SearchByText") = "Mobile"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 5
            _NewRow.Item("SearchByText") = "Fax"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 6
            _NewRow.Item("SearchByText") = "Email"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 7
            _NewRow.Item("SearchByText") = "Website"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 8
            _NewRow.Item("SearchByText") = "Tax No."
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing

            _NewRow = _SearchByDt.NewRow
            _NewRow.Item("ID") = 9
            _NewRow.Item("SearchByText") = "Notes"
            _SearchByDt.Rows.Add(_NewRow)
            _NewRow = Nothing
            ' ToTable copies the rows in the view's sort order into a new table. The IDs stay with
            ' their text, so the selected value names the field whatever its position.
            _SearchByDt.DefaultView.Sort = "SearchByText ASC"
            _SearchByDt = _SearchByDt.DefaultView.ToTable

            ' Editions 2 and 3 pass IDs 4, 5, 7 and 8 (Mobile, Fax, Website, Tax No.) to
            ' gp_RemoveRow_SearchCombo. Edition 4 passes 5, and editions 5 and 7 pass 5. Any other
            ' edition passes nothing.
            Select Case lg_Edition
                Case 2, 3
                    gp_RemoveRow_SearchCombo(_SearchByDt, 4)
                    gp_RemoveRow_SearchCombo(_SearchByDt, 5)
                    gp_RemoveRow_SearchCombo(_SearchByDt, 7)
                    gp_RemoveRow_SearchCombo(_SearchByDt, 8)
                Case 4
                    gp_RemoveRow_SearchCombo(_SearchByDt, 5)
                Case 5, 7
                    gp_RemoveRow_SearchCombo(_SearchByDt, 5)
            End Select

            cboSearchText.DataSource = _SearchByDt
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' The binding would otherwise show the first entry, so -1 leaves the box empty until
            ' the user chooses a field.
            cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' The cursor is set back after the Try block, so it returns to the arrow even when an
        ' error was caught and shown.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
