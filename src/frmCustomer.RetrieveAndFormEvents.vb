' Runs the customer maintenance form. On load it checks rights, fills the lookup and search
' combos, sets up the contact grid styles and applies edition limits. Clicking a row in the
' customer grid clears the form, stores that row's first cell in wl_CusID and calls wp_Retrieve,
' which reads that customer and its contacts into the controls. wl_CusID is the state shared by
' retrieval, delete and closing, which read it or reset it. Buttons and keyboard shortcuts lead to
' wp_New, wp_Save, wp_ShowSearch, wp_Search and wp_Close, and the shortcuts act only while the
' matching button is enabled and visible. Handlers catch their own exceptions and show the message
' in a critical message box instead of passing them on.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Combo Setup on form load "

    ''' <summary>
    ''' Builds an in-memory two-column table (ID, SearchByCombo) of search-by choices. It sorts the
    ''' table by display text, removes the choices the current edition does not offer, and binds the
    ''' result to cboSearchCombo with nothing selected.
    ''' </summary>
    Private Sub wp_FillSearchCombo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim odr_ComboDatarow As DataRow
            Dim odt_SearchTable As New DataTable

            'Columns are added for Table
            Dim col As DataColumn
            ' Both columns are added without a DataType, so they are untyped (string) columns and
            ' the IDs below are stored through the row indexer.
            col = odt_SearchTable.Columns.Add
            col.ColumnName = "ID"
            col = odt_SearchTable.Columns.Add
            col.ColumnName = "SearchByCombo"

            ' ID 0 "(none)" is an explicit no-filter entry. Each choice is identified by its ID,
            ' not its list position, so the IDs stay correct after the sort below reorders the
            ' rows.
            odr_ComboDatarow = odt_SearchTable.NewRow
            odr_ComboDatarow("ID") = 0
            odr_ComboDatarow("SearchByCombo") = "(none)"
            odt_SearchTable.Rows.Add(odr_ComboDatarow)
            odr_ComboDatarow = Nothing

            odr_ComboDatarow = odt_SearchTable.NewRow
            odr_ComboDatarow("ID") = 1
            odr_ComboDatarow("SearchByCombo") = "Customer Type"
            odt_SearchTable.Rows.Add(odr_ComboDatarow)
            odr_ComboDatarow = Nothing

            odr_ComboDatarow = odt_SearchTable.NewRow
            odr_ComboDatarow("ID") = 2
            odr_ComboDatarow("SearchByCombo") = "Region"
            odt_SearchTable.Rows.Add(odr_ComboDatarow)
            odr_ComboDatarow = Nothing

            odr_ComboDatarow = odt_SearchTable.NewRow
            odr_ComboDatarow("ID") = 3
            odr_ComboDatarow("SearchByCombo") = "Team"
            odt_SearchTable.Rows.Add(odr_ComboDatarow)
            odr_ComboDatarow = Nothing

            ' Setting Sort only orders the view. ToTable copies the view into a new table whose
            ' Rows are in sorted order, and the local variable is repointed to that copy before it
            ' is bound.
            odt_SearchTable.DefaultView.Sort = "SearchByCombo ASC"
            odt_SearchTable = odt_SearchTable.DefaultView.ToTable()

            'To remove some rows according to the Edition
            Select Case lg_Edition
                Case clsEdition.eEdition.Trial, clsEdition.eEdition.Basic, clsEdition.eEdition.Standard
                    Call BasCommon.gp_RemoveRow_SearchCombo(odt_SearchTable, clsEdition.eEditionModules.Team)
                Case clsEdition.eEdition.Lite
                    Call BasCommon.gp_RemoveRow_SearchCombo(odt_SearchTable, clsEdition.eEditionModules.Team)
                Case clsEdition.eEdition.Professional
                    Call BasCommon.gp_RemoveRow_SearchCombo(odt_SearchTable, clsEdition.eEditionModules.Team)
            End Select
            ' ValueMember "ID" makes SelectedValue return the ID of the chosen entry, while the
            ' user sees the SearchByCombo text.
            cboSearchCombo.DataSource = odt_SearchTable
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' Binding a data source moves the combo to its first row, so -1 is set afterwards to
            ' leave no search-by choice preselected.
            cboSearchCombo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is restored outside the Try, so it is also reset after an error that the
        ' Catch has reported.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Retrieval "

    ''' <summary>
    ''' Loads the customer whose ID is in wl_CusID into the detail controls, then reloads that
    ''' customer's contacts into wodt_CustomerContact, which is bound to the contact grid. Callers
    ''' must set wl_CusID first, as the grid click does right after wp_Clear.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim str_Select As String
            Dim odt_Retrieve As New DataTable
            Dim bl_DBNull As Boolean

            'Retrieval follows drill-down pattern while loading 

            'Retrieval for Customer
            str_Select = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo,"
            str_Select += " cusMobileNo,cusType_usrcID,cusRegion_usrcID,"
            str_Select += " cusFaxNo,cusRemarks,cusIsActive,cusTax, tID "
            str_Select += " FROM (Customer LEFT JOIN usrChild AS usrReg ON Customer.cusRegion_usrcID = usrReg.usrcID)"
            str_Select += " LEFT JOIN usrChild AS usrType ON Customer.cusType_usrcID = usrType.usrcID"
            ' Both joins are LEFT JOINs, so a customer with no matching type or region row is
            ' still returned.
            str_Select += " WHERE Customer.cusID= " & wl_CusID

            odt_Retrieve = clsDataStore.Access.FillStatement(str_Select)

            ' When no row matches, the detail controls keep their current values, but the contact
            ' section below still runs and loads that ID's contacts.
            If odt_Retrieve.Rows.Count > 0 Then

                ' Each column is tested for DBNull before conversion because CStr throws on
                ' DBNull. A null value shows as an empty box.
                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusName"))
                If bl_DBNull = True Then
                    txtCusName.Text = ""
                Else
                    txtCusName.Text = CStr(odt_Retrieve.Rows(0)("cusName"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusContactPerson"))
                If bl_DBNull = True Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = CStr(odt_Retrieve.Rows(0)("cusContactPerson"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusAddress"))
                If bl_DBNull = True Then
                    txtCusAddress.Text = ""
                Else
                    txtCusAddress.Text = CStr(odt_Retrieve.Rows(0)("cusAddress"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusTelNo"))
                If bl_DBNull = True Then
                    txtCusTelephone.Text = ""
                Else
                    txtCusTelephone.Text = CStr(odt_Retrieve.Rows(0)("cusTelNo"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusMobileNo"))
                If bl_DBNull = True Then
                    txtCusMobileNo.Text = ""
                Else
                    txtCusMobileNo.Text = CStr(odt_Retrieve.Rows(0)("cusMobileNo"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusFaxNo"))
                If bl_DBNull = True Then
                    txtFaxNo.Text = ""
                Else
                    txtFaxNo.Text = CStr(odt_Retrieve.Rows(0)("cusFaxNo"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusEmail"))
                If bl_DBNull = True Then
                    txtCusEmail.Text = ""
                Else
                    txtCusEmail.Text = CStr(odt_Retrieve.Rows(0)("cusEmail"))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusWebsite"))
                If bl_DBNull = True Then
                    txtCusWebsite.Text = ""
                Else
                    txtCusWebsite.Text = CStr(odt_Retrieve.Rows(0)("cusWebsite"))
                End If

                ' A non-null lookup ID is handed to wp_SetCboType, wp_SetCboRegion or
                ' wp_SetCboTeam. A null ID sets SelectedValue to -1, so the combo shows no matched
                ' item.
                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusType_usrcID"))
                If bl_DBNull = True Then
                    cboCustomerType.SelectedValue = -1
                Else
                    Call wp_SetCboType(CLng(odt_Retrieve.Rows(0)("cusType_usrcID")))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusRegion_usrcID"))
                If bl_DBNull = True Then
                    cboRegion.SelectedValue = -1
                Else
                    Call wp_SetCboRegion(CLng(odt_Retrieve.Rows(0)("cusRegion_usrcID")))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("tID"))
                If bl_DBNull = True Then
                    cboTeam.SelectedValue = -1
                Else
                    Call wp_SetCboTeam(CLng(odt_Retrieve.Rows(0)("tID")))
                End If

                bl_DBNull = IsDBNull(odt_Retrieve.Rows(0)("cusRemarks"))
                If bl_DBNull = True Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = CStr(odt_Retrieve.Rows(0)("cusRemarks"))
                End If

                ' DataRow.IsNull does the same check as IsDBNull above. A null flag shows as
                ' unchecked instead of failing in CBool.
                bl_DBNull = odt_Retrieve.Rows(0).IsNull("cusIsActive")
                If bl_DBNull = True Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = CBool(odt_Retrieve.Rows(0)("cusIsActive"))
                End If

                bl_DBNull = odt_Retrieve.Rows(0).IsNull("cusTax")
                If bl_DBNull = True Then
                    txtTax.Text = ""
                Else
                    txtTax.Text = CStr(odt_Retrieve.Rows(0)("cusTax"))
                End If
                ' Only the Enterprise edition shows the notes counter. For example, 42 characters
                ' with a MaxLength of 500 reads "42/500".
                If lg_Edition = clsEdition.eEdition.Enterprise Then
                    lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
                End If
            End If

            'Retrieval for CustomerContact
            str_Select = " SELECT c.cConID,c.cusID,c.cConName,c.cConDesignation,"
            str_Select += " c.cConMobile,c.cConTelephone,c.cConEmailID,"
            ' The constant 0 AS IsDeleted column marks every loaded contact row as not deleted in
            ' the grid's table.
            str_Select += " c.cConAddress,0 AS IsDeleted"
            str_Select += " From CustomerContact c LEFT JOIN Customer cu ON cu.cusID=c.cusID"
            str_Select += " WHERE c.cusID= " & CStr(wl_CusID)

            ' The shared table is cleared and refilled instead of being replaced, so rows from the
            ' previously shown customer are gone. The grid is then rebound to that same table
            ' object.
            wodt_CustomerContact.Clear()
            clsDataStore.Access.FillStatement(str_Select, wodt_CustomerContact)
            grdCustomerContact.DataSource = wodt_CustomerContact

            'count the total number of records (Enterprise Edition)
            If lg_Edition = clsEdition.eEdition.Enterprise Then
                ' The record count is refreshed only in the Enterprise edition, the same condition
                ' wp_New uses.
                Call wp_TotalCount()
            End If

            txtCusName.Focus()

            'Clears the error message if any
            errProvider.SetError(txtCusName, "")
            ' A freshly loaded record starts without validation marks, so the errors on name,
            ' customer type and region are cleared.
            errProvider.SetError(cboCustomerType, "")
            errProvider.SetError(cboRegion, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " Form Load "

    ''' <summary>
    ''' Load blanks Me.Text. This handler applies the title through gp_SetFormTitle each time the
    ''' client area changes size.
    ''' </summary>
    Private Sub frmCustomer_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            'Sets the form title
            Call BasCommon.gp_SetFormTitle(Me, "Customer")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' These shortcuts are form-level. Keys pressed while a child control has focus reach this
    ''' handler only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub frmCustomer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim li_Result As Long
        Try
            If e.KeyValue = Keys.Escape Then
                'To close the window when the Escape key is presssed
                li_Result = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                ' Only an explicit Yes closes the window. Any other answer leaves it open.
                If li_Result = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control Then
                'Implimentation of control keys
                Select Case e.KeyData

                    Case Keys.N Or Keys.Control

                        If btnNew.Enabled = True And btnNew.Visible = True Then
                            wp_New()
                        End If

                    Case Keys.S Or Keys.Control

                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            ' Focus moves away from the control being edited before wp_Save runs,
                            ' so that control's Leave and Validating handling fires first.
                            txtRemarks.Focus()
                            wp_Save()
                        End If

                    Case Keys.F Or Keys.Control
                        If btnShowSearch.Enabled = True And btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        End If

                    ' Both the keypad plus and the main-keyboard plus key (Oemplus) open the
                    ' contact context menu, and only while the CustomerContact tab is selected.
                    ' Control + Oemplus gives the same value as Or because the bits do not
                    ' overlap.
                    Case Keys.Add Or Keys.Control, Keys.Control + Keys.Oemplus
                        Dim lstr_SelectedTabKey As String
                        lstr_SelectedTabKey = utcCustomer.SelectedTab.Key
                        If lstr_SelectedTabKey = "CustomerContact" Then     'Customer Contact
                            If btnmnuContact.Enabled = True And btnmnuContact.Visible = True Then
                                ' The context menu opens at offset (10, 15) relative to
                                ' btnmnuContact.
                                cmsCusContact.Show(btnmnuContact, 10, 15)
                            End If
                        End If
                End Select
                'End of ctrl implimentations
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' Setup runs in this sequence: rights, lookup fills, grid styles, search combos, then edition
    ''' adjustments. Finally restores the cursor even when a step throws partway.
    ''' </summary>
    Private Sub frmCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            ' The caption is emptied here. The ClientSizeChanged handler sets the title through
            ' gp_SetFormTitle.
            Me.Text = ""
            SearchBox.BringToFront()
            wp_CheckRightsOnLoad()

            'Fill form related components here
            wp_Fill()
            ' All six case-conversion menu entries start hidden.
            toolstripLowerCase.Visible = False
            toolstripProperCase.Visible = False
            toolstripUpperCase.Visible = False
            toolstripCpPropercase.Visible = False
            toolstripCPuppercase.Visible = False
            toolstripCpLowercase.Visible = False

            'Table styles are added
            wp_AddTableStyles()

            wp_TableFormatCustomerContact()
            wp_AddTableStyleCustomerContact()
            'Filling the Search related combos of the form.

            'Fill combobox for select search text everytime when form load
            wp_FillSearchText()

            'Fill combobox for select search by everytime when form load
            wp_FillSearchCombo()
            wp_SetControlEdition()

            'To set the maxlength of notes text box based on edition selected
            wp_SetRemarkLength()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region

#Region " Save "

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Errors from wp_Save that escape it are reported here with the same message box style
            ' as the rest of the form.
            Call wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region " Close "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            ' Close raises the Closing handler below, which resets the shared customer state.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing here sets e.Cancel, so every close that reaches this handler goes ahead after
    ''' wl_CusID is reset to 0 and the ObjFrmCustomer reference is dropped.
    ''' </summary>
    Private Sub frmCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_CusID = 0
            ObjFrmCustomer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region " Grid Click "

    ''' <summary>
    ''' Cells(0) must hold the cusID, which is why wp_ShowAll selects cusID as its first column.
    ''' wp_Clear runs before the load so values from the previous customer do not stay in fields the
    ''' new record leaves untouched.
    ''' </summary>
    Private Sub grdCustomer_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCustomer.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exit Try skips straight to the cursor reset when the grid has no rows.
            If grdCustomer.Rows.Count = 0 Then Exit Try

            If grdCustomer.Rows.Count > 0 Then

                wp_Clear()
                wl_CusID = CLng(grdCustomer.CurrentRow.Cells(0).Value.ToString)
                wp_Retrieve()
                ' After loading an existing record, rights are applied with
                ' wp_CheckRightsOnGridClick. wp_New and Load use wp_CheckRightsOnLoad instead.
                wp_CheckRightsOnGridClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region " New "

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Call wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: clears the fields, reapplies the load-time rights, removes
    ''' the grid selection and returns to the CustomerDetails tab. In the Enterprise edition it also
    ''' refreshes the record count.
    ''' </summary>
    Private Sub wp_New()
        Try
            wp_Clear()
            wp_CheckRightsOnLoad()
            grdCustomer.ClearSelection()
            utcCustomer.Tabs("CustomerDetails").Selected = True
            'Total record counting to be done
            If lg_Edition = clsEdition.eEdition.Enterprise Then
                Call wp_TotalCount()
            End If
            'End of total record counting code


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Delete"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ocol_Collection As New Collection
        Try
            ' Deleting needs a loaded customer (wl_CusID above 0) and a Yes to the confirmation.
            ' Otherwise an exclamation message is shown and an error mark is set on the grid.
            If wl_CusID > 0 Then
                'about to delete
                If MessageBox.Show("Do you wish to delete selected Customer ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The two COUNT queries are handed to CanDeleteStatements, and wp_Delete runs
                    ' only when it returns True for them. Any other result shows the refusal
                    ' message.
                    ocol_Collection.Add("SELECT COUNT(1) FROM Enquiry WHERE cusID=" & wl_CusID)
                    ocol_Collection.Add("SELECT COUNT(1) FROM QuotationHeader WHERE cusID=" & wl_CusID)
                    If clsDataStore.Access.CanDeleteStatements(ocol_Collection) Then
                        wp_Delete()
                    Else
                        MsgBox("Could not delete Customer" & vbNewLine & "The Selected Customer is already used in one or more of the following modules:" & vbNewLine & " - Quotation", MsgBoxStyle.Critical, "QuotationTracker")
                    End If
                End If
            Else
                'Throw error not selected anything
                MsgBox("Please select customer to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Besides the message box, an error icon is placed on the grid to point at where a
                ' customer is picked.
                errProvider.SetError(grdCustomer, "Please select customer to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Search"

    Private Sub btnSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' False is passed here and True from the show-all button. That argument is the only
            ' difference between the two searches started from this form.
            wp_Search(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region

#Region "ShowAll"

    ''' <summary>
    ''' Loads every customer, resolving the type and region names through the two usrChild aliases.
    ''' cusID stays the first column because the grid click reads Cells(0) as the ID.
    ''' </summary>
    Private Sub wp_ShowAll()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim str_Select As String

            'Retrieval for Customer
            str_Select = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo,"
            str_Select += " cusMobileNo,usrType.usrcName AS [Customer Type],usrReg.usrcName AS [Region],cusFaxNo,cusRemarks,cusIsActive "
            str_Select += " FROM (Customer LEFT JOIN usrChild AS usrReg ON Customer.cusRegion_usrcID = usrReg.usrcID)"
            str_Select += " LEFT JOIN usrChild AS usrType ON Customer.cusType_usrcID = usrType.usrcID "

            grdCustomer.DataSource = clsDataStore.Access.FillStatement(str_Select)
            ' Clears the selection so no row looks picked until the user clicks one, since only a
            ' click loads a customer.
            grdCustomer.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchAll1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Clear ErrProvider"

    Private Sub txtCusName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Clears the name error mark as soon as the user edits the text.
            errProvider.SetError(txtCusName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub cboCustomerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomerType.SelectedIndexChanged
        Try
            ' Choosing any customer type removes the error mark that validation may have set on
            ' this combo. The region handler below does the same for cboRegion.
            errProvider.SetError(cboCustomerType, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub cboRegion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRegion.SelectedIndexChanged
        Try
            errProvider.SetError(cboRegion, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region " Cb_ValueList add Entry/ Refresh "

    Private Sub btnAddCustomerType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomerType.Click
        Try
            'Calling the Parameter master window.
            If IsNothing(ObjFrmParameter) = True Then
                ObjFrmParameter = New frmParameter
                ObjFrmParameter.MdiParent = ow_Main
                ObjFrmParameter.Show()                                                      ' Display the window
                ' After the window is shown, its parameter type is switched to CustomerType and
                ' the name box takes focus, so a new type can be typed at once.
                ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.CustomerType         'On add click, Moving to Customer Type tab
                ObjFrmParameter.TxtParameterName.Focus()                                    'Set focus to ParameterName
            Else
                ObjFrmParameter.Focus()
                ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.CustomerType         'On add click, Moving to Customer Type tab
                ObjFrmParameter.TxtParameterName.Focus()                                    'Set focus to ParameterName
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub

    Private Sub btnRefreshCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustType.Click
        Try
            ' 1 is the code passed to wp_RefreshComboBox for Customer Type, and the region refresh
            ' button passes 2.
            Call wp_RefreshComboBox(1) 'Customer Type
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnAddRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegion.Click
        Try
            'Calling the Parameter master window.
            If IsNothing(ObjFrmParameter) = True Then
                ObjFrmParameter = New frmParameter
                ObjFrmParameter.MdiParent = ow_Main
                ObjFrmParameter.Show()                                              ' Display the window
                ' Same flow as the customer-type button, but it opens the parameter window on the
                ' Region type.
                ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Region       'On add click, Moving to Region tab
                ObjFrmParameter.TxtParameterName.Focus()                            'Set focus to ParameterName
            Else
                ObjFrmParameter.Focus()
                ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Region       'On add click, Moving to Region tab
                ObjFrmParameter.TxtParameterName.Focus()                            'Set focus to ParameterName
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnRefreshRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRegion.Click
        Try
            Call wp_RefreshComboBox(2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region " Web "
    Private Sub btnWww_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWww.Click
        Try
            Dim lstr_Http As String = "http://" + Trim(txtCusWebsite.Text)
            Me.Cursor = Cursors.WaitCursor
            Call wp_ProcessInfo(lstr_Http)
            ' The cursor is reset on both the success path and the error path, because only the
            ' Catch would run if wp_ProcessInfo threw.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region

End Class
