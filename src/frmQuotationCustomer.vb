' Shows a dialog for picking one active customer and hands the chosen ID back to the caller
' through CustomerID. On load the grid is filled with every active customer, its columns are
' styled by position, the layout is adjusted for the value of lg_Edition, and the two search
' dropdowns are populated. wp_Search builds a filtered query with ClsConditionBuilder from three
' inputs: the name box, a field chosen in cboSearch plus txtSearch, and a category chosen in
' cboSearchCombo plus cboSearchValue. It then rebinds the grid with the result. The shared field
' wl_CusID carries the outcome: OK stores the selected cusID, close or Escape store 0, and Detach
' stores -1.
Imports Infragistics.Win
Imports GalbetiaKey

Public Class frmQuotationCustomer
    Implements ITransaction

    ''' <summary>
    ''' Result read by the caller through CustomerID after the form closes: a cusID from OK, 0 from
    ''' wp_Close, -1 from Detach.
    ''' </summary>
    Private wl_CusID As Long
    ''' <summary>
    ''' Mouse position inside uegbCustomerSearch at the left-button press, used as the drag anchor
    ''' by the MouseMove handler.
    ''' </summary>
    Private ll_mloc As New Point

#Region "custom methods"

#Region "form helper functions"

#Region "helper classes"
    ''' <summary>
    ''' The renderer is assigned after InitializeComponent because TlStrip exists only once the
    ''' designer code has run.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub


    ''' <summary>
    ''' Loads the unfiltered customer list for ITransaction callers. Errors are reported in a
    ''' message box rather than rethrown.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_fillGrdCustomer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds the grid to all active customers sorted by name. The LEFT JOIN keeps customers that
    ''' have no matching usrChild row, leaving Region null. The SELECT column order (id, name,
    ''' contact, region, address, phone, mobile, email) is what wp_CustomerTableStyles relies on
    ''' when it addresses columns by index.
    ''' </summary>
    Public Sub wp_fillGrdCustomer()

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ls_Sql As String
            ls_Sql = " SELECT cus.cusID, cus.cusName, cus.cusContactPerson," & _
                     " Region.usrcName as [Region]," & _
                     "cus.cusAddress,cus.cusTelNo, " & _
                     " cus.cusMobileNo, " & _
                     " cus.cusEmail  FROM " & _
                     " Customer cus LEFT JOIN usrChild AS Region ON cus.cusRegion_usrcID = Region.usrcID " & _
                     " WHERE cusIsActive = " & ClsValueParser.BooleanValue(True) & _
                     " Order by cus.cusName "
            ' Replaces the grid's DataSource outright, which drops any earlier search filter and
            ' the current selection.
            Me.grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ' ------------------------- wp_SetEdition ------------------------ 
    ' - Purpose : set edition
    '
    ' --------------------------------------------------------------- 
    Private Sub wp_SetEdition()
        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case lg_Edition
                Case 3
                    ' Edition 3 hides the category dropdown search, and the buttons move up to
                    ' y=94 to fill the gap it leaves.
                    Me.lblByDropdown.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.btnCustomerSearch.Location = New Point(375, 94)
                    Me.btnCustomerShowAll.Location = New Point(22, 94)
                    ' The box is expanded before its height is set and collapsed again after, so
                    ' the 172 is applied while the box is in its expanded layout.
                    Me.uegbCustomerSearch.Expanded = True
                    Me.uegbCustomerSearch.Height = 172
                    Me.uegbCustomerSearch.Expanded = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

   

    ''' <summary>
    ''' Builds the list behind cboSearch in memory. Each ID is the key wp_Search switches on to pick
    ''' the column to filter, so IDs must stay in step with the Case values there.
    ''' </summary>
    Private Sub wp_FillSearchText()

        Me.Cursor = Cursors.WaitCursor

        Dim ll_row As DataRow
        Dim ldt_Table As New DataTable
        Try

            ' The columns are created without a type, so they are string columns and the IDs are
            ' stored as text such as "3". wp_Search still compares SelectedValue against numeric
            ' Case values.
            ldt_Table.Columns.Add.ColumnName = "ID"
            ldt_Table.Columns.Add.ColumnName = "SearchBy"

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 0
            ll_row.Item("SearchBy") = "(none)"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 1
            ll_row.Item("SearchBy") = "Contact Person"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 2
            ll_row.Item("SearchBy") = "Address"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 3
            ll_row.Item("SearchBy") = "Telephone"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 4
            ll_row.Item("SearchBy") = "Mobile"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 5
            ll_row.Item("SearchBy") = "Email"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 6
            ll_row.Item("SearchBy") = "Website"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 7
            ll_row.Item("SearchBy") = "Notes"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 8
            ll_row.Item("SearchBy") = "Tax No."
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ' Sorting changes only the display order. The ID stays attached to its text, so
            ' "Telephone" keeps ID 3 wherever it appears in the list.
            ldt_Table.DefaultView.Sort = "SearchBy ASC"
            ldt_Table = ldt_Table.DefaultView.ToTable

            Select Case lg_Edition
                Case 3
                    ' For edition 3, passes 4, 6 and 8, the IDs given to Mobile, Website and Tax
                    ' No. above.
                    gp_RemoveRow_SearchCombo(ldt_Table, 4)
                    gp_RemoveRow_SearchCombo(ldt_Table, 6)
                    gp_RemoveRow_SearchCombo(ldt_Table, 8)
            End Select

            Me.cboSearch.DataSource = ldt_Table
            Me.cboSearch.ValueMember = "ID"
            Me.cboSearch.DisplayMember = "SearchBy"

            ' Starts with nothing selected. With SelectedValue Nothing, no Case in wp_Search
            ' matches, so any text in txtSearch adds no condition until a field is chosen.
            Me.cboSearch.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ' ------------------------- wf_IsValid ---------------------------------
    ' - Purpose : To validate the customer selection
    '           : return True if valid
    ' ------------------------------------------------------------------------
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Me.Cursor = Cursors.WaitCursor
        Try

            If Me.grdCustomer.RowCount = 0 Then
                MsgBox("No Customer Details Found", MsgBoxStyle.Critical, "QuotationTracker")
                Me.epQuotCustomer.SetError(Me.grdCustomer, "No Customer Details Found")
                Return False
            End If
            ' A grid can have rows yet no CurrentRow, for example right after wp_Search calls
            ' ClearSelection. That is why this case is checked separately from the row count.
            If Me.grdCustomer.CurrentRow Is Nothing Then
                Me.epQuotCustomer.SetError(Me.grdCustomer, "Select a Customer")
                Return False
            End If
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' The ITransaction members below have empty bodies; this form supplies behaviour only for
    ''' wp_Fill and wf_Isvalid.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    ''' <summary>
    ''' Styles the grid columns by index, so it must run after the grid is bound. Index 0 is the
    ''' cusID key, which is hidden but still read by wp_Ok.
    ''' </summary>
    Private Sub wp_CustomerTableStyles()
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.grdCustomer.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With Me.grdCustomer
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Name"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 160
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 130
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' When lg_Edition is 2 or 3, the Region column is hidden instead of styled. The
                ' Mobile column at index 6 is handled the same way.
                If lg_Edition = 2 Or lg_Edition = 3 Then
                    .Columns(3).Visible = False
                Else
                    .Columns(3).HeaderText = "Region"
                    .Columns(3).ReadOnly = True
                    .Columns(3).Resizable = DataGridViewTriState.True
                    .Columns(3).Width = 80
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If

                .Columns(4).HeaderText = "Address"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Telephone"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 105
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                If lg_Edition = 2 Or lg_Edition = 3 Then
                    .Columns(6).Visible = False
                Else
                    .Columns(6).HeaderText = "Mobile"
                    .Columns(6).ReadOnly = True
                    .Columns(6).Resizable = DataGridViewTriState.True
                    .Columns(6).Width = 120
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If

                .Columns(7).HeaderText = "Email"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 90
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Search Controls"
    ''' <summary>
    ''' Builds the category list for cboSearchCombo. ID 1 and ID 2 decide which loader fills
    ''' cboSearchValue and which foreign key wp_Search filters on.
    ''' </summary>
    Private Sub wp_FillSearchCombo()
        Me.Cursor = Cursors.WaitCursor

        Dim ll_row As DataRow
        Dim ldt_Table As New DataTable

        Try
            ldt_Table.Columns.Add.ColumnName = "ID"
            ldt_Table.Columns.Add.ColumnName = "SearchByCombo"

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 0
            ll_row.Item("SearchByCombo") = "(none)"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 1
            ll_row.Item("SearchByCombo") = "Customer Type"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ll_row = ldt_Table.NewRow
            ll_row.Item("ID") = 2
            ll_row.Item("SearchByCombo") = "Region"
            ldt_Table.Rows.Add(ll_row)
            ll_row = Nothing

            ' The sort only reorders the display; ID 0 stays "(none)", which
            ' cboSearchCombo_SelectionChangeCommitted treats as turning the value dropdown off.
            ldt_Table.DefaultView.Sort = "SearchByCombo ASC"
            ldt_Table = ldt_Table.DefaultView.ToTable

            Me.cboSearchCombo.DataSource = ldt_Table
            Me.cboSearchCombo.ValueMember = "ID"
            Me.cboSearchCombo.DisplayMember = "SearchByCombo"

            Me.cboSearchCombo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
#End Region

#End Region
#End Region

#Region "controls events"

    ''' <summary>
    ''' Escape asks before closing, and the close path resets the result to 0. Each Ctrl shortcut
    ''' only fires when its button or menu is both enabled and visible, matching what a mouse user
    ''' could click.
    ''' </summary>
    Private Sub frmComplaintCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                Dim ll_result As Long = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_result = MsgBoxResult.Yes Then
                    Call wp_Close()
                End If
            End If

            If e.Control Then
                ' KeyData is compared whole, so Ctrl+O matches but Ctrl+Shift+O does not.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O
                        If btnOk.Enabled = True And btnOk.Visible = True Then
                            Call wp_Ok()
                        End If
                    Case Keys.Control Or Keys.M
                        If tsdbOptions.Enabled = True And tsdbOptions.Visible = True Then
                            tsdbOptions.ShowDropDown()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled = True And btnShowSearch.Visible = True Then
                            Call wp_showSearch()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. wp_Fill binds the grid before wp_CustomerTableStyles indexes its columns,
    ''' and the search lists are filled last because they do not affect the grid.
    ''' </summary>
    Private Sub frmComplaintCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            Call wp_Fill()
            Call wp_CustomerTableStyles()
            Call wp_SetEdition()

            Call wp_FillSearchCombo()
            Call wp_FillSearchText()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears the result before closing, so a caller reading CustomerID sees 0 after a cancel, even
    ''' if a value was set through the property earlier.
    ''' </summary>
    Private Sub wp_Close()
        Try
            wl_CusID = 0
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Detach closes with -1, a value no OK selection stores, so the caller can tell it apart from
    ''' both a cancel and a pick.
    ''' </summary>
    Private Sub tsmiDetach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDetach.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_CusID = -1
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Filters are ANDed onto the active-customer base query by ClsConditionBuilder. A blank input
    ''' adds no condition and clears its error marker. On invalid input the method exits early,
    ''' leaving the grid as it was, while the Finally block still restores the cursor.
    ''' </summary>
    Private Sub wp_Search()
        Dim lcon_Contact As New ClsConditionBuilder
        Dim ls_sql As String
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The query ends with a space so the builder's conditions can be appended to it. ORDER
            ' BY is added only after GetQuery, so it lands after the last condition.
            ls_sql = " SELECT cus.cusID, cus.cusName, cus.cusContactPerson," & _
                     "cus.cusAddress,cus.cusTelNo, " & _
                     " cus.cusMobileNo,  cus.cusEmail, Region.usrcName as [Region] " & _
                     " FROM  Customer cus LEFT JOIN usrChild AS Region ON cus.cusRegion_usrcID = Region.usrcID " & _
                     " WHERE cusIsActive = " & ClsValueParser.BooleanValue(True) & " "

            lcon_Contact.BaseQuery = ls_sql


            If Not Me.txtSearchCustomer.Text = "" Then
                ' Text containing any character HasSpecialChr rejects stops the search with an
                ' error on the box. Accepted text still has single quotes doubled before it
                ' reaches the builder.
                If BasCommon.HasSpecialChr(Me.txtSearchCustomer.Text) = True Then
                    Me.epQuotCustomer.SetError(Me.txtSearchCustomer, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epQuotCustomer.SetError(Me.txtSearchCustomer, "")
                    lcon_Contact.Add("cus.cusName", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearchCustomer.Text.Replace("'", "''"), , True)
                End If
            Else
                Me.epQuotCustomer.SetError(Me.txtSearchCustomer, "")
            End If


           
            If Not Me.txtSearch.Text = "" Then
                If BasCommon.HasSpecialChr(Me.txtSearch.Text) = True Then
                    Me.epQuotCustomer.SetError(Me.txtSearch, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Me.epQuotCustomer.SetError(Me.txtSearch, "")
                    ' The Case values are the IDs from wp_FillSearchText. For example, picking
                    ' "Address" (ID 2) and typing "Main" adds a Contains condition on
                    ' cus.cusAddress with "Main".
                    Select Case Me.cboSearch.SelectedValue

                        Case 1
                            lcon_Contact.Add("cus.cusContactPerson", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 2
                            lcon_Contact.Add("cus.cusAddress", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 3
                            lcon_Contact.Add("cus.cusTelNo", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 4
                            lcon_Contact.Add("cus.cusMobileNo", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 5
                            lcon_Contact.Add("cus.cusEmail", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 6
                            lcon_Contact.Add("cus.cusWebsite", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 7
                            lcon_Contact.Add("cus.cusRemarks", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)

                        Case 8
                            lcon_Contact.Add("cus.cusTax", _
                            ClsConditionBuilder.ComparisionOperator.Contains, _
                            ClsConditionBuilder.DataType.StringType, _
                            Me.txtSearch.Text.Replace("'", "''"), , True)
                    End Select
                End If
            Else
                Me.epQuotCustomer.SetError(Me.txtSearch, "")
            End If

            ' The category filter depends only on a value being selected in cboSearchValue. Its
            ' usrChild ID is compared with Equals against the foreign key chosen by
            ' cboSearchCombo.
            If Not IsNothing(Me.cboSearchValue.SelectedValue) Then
                Select Case Me.cboSearchCombo.SelectedValue
                    Case 1
                        lcon_Contact.Add("cusType_usrcID", _
                                        ClsConditionBuilder.ComparisionOperator.Equals, _
                                        ClsConditionBuilder.DataType.NumericType, _
                                       Me.cboSearchValue.SelectedValue, , True)
                    Case 2
                        lcon_Contact.Add("cusRegion_usrcID", _
                                       ClsConditionBuilder.ComparisionOperator.Equals, _
                                       ClsConditionBuilder.DataType.NumericType, _
                                       Me.cboSearchValue.SelectedValue, , True)
                End Select
            End If

            ls_sql = lcon_Contact.GetQuery

            ls_sql &= "  ORDER BY cus.cusName Asc"

            ' After rebinding, ClearSelection leaves no row selected, so pressing OK at once hits
            ' the "Select a Customer" check in wf_Isvalid.
            Me.grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_sql)

            Me.grdCustomer.ClearSelection()
            Me.epQuotCustomer.SetError(Me.grdCustomer, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The cusID is read by column name, not position, so it does not depend on the column order of
    ''' whichever query last filled the grid.
    ''' </summary>
    Private Sub wp_Ok()
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() Then
                If Me.grdCustomer.RowCount > 0 Then
                    wl_CusID = Me.grdCustomer.Item("cusID", grdCustomer.CurrentRow.Index).Value
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Choosing "(none)" (ID 0) disables the value dropdown and clears its selection, which makes
    ''' wp_Search skip the category filter. IDs 1 and 2 reload the dropdown with the matching list.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case Me.cboSearchCombo.SelectedValue
                Case 0
                    Me.cboSearchValue.Enabled = False
                    Me.cboSearchValue.SelectedIndex = -1
                Case Else
                    Me.cboSearchValue.Enabled = True
            End Select

            Select Case Me.cboSearchCombo.SelectedValue
                Case 1
                    Call wp_FillSearch_CustomerType_Combo()
                Case 2
                    Call wp_FillSearch_Region_Combo()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active usrChild rows whose usrpID is 1 into cboSearchValue, with the ID as the value
    ''' and the name as the text, and leaves nothing selected.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType_Combo()

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            With Me.cboSearchValue
                .DataSource = clsDataStore.Access.FillStatement(ls_sql)
                .ValueMember = "usrcID"
                .DisplayMember = "usrcName"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as the customer type loader, but for usrpID 8. Its usrcID values are compared against
    ''' cusRegion_usrcID when the search runs.
    ''' </summary>
    Private Sub wp_FillSearch_Region_Combo()

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            With Me.cboSearchValue
                .DataSource = clsDataStore.Access.FillStatement(ls_sql)
                .ValueMember = "usrcID"
                .DisplayMember = "usrcName"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Choosing "(none)" (ID 0) also blanks and greys txtSearch, so stale text cannot become a
    ''' filter. Any other field re-enables the box.
    ''' </summary>
    Private Sub cboSearch_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearch.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case Me.cboSearch.SelectedValue
                Case 0
                    Me.txtSearch.Enabled = False
                    Me.txtSearch.BackColor = Color.WhiteSmoke
                    Me.txtSearch.Text = ""
                Case Else
                    Me.txtSearch.Enabled = True
                    Me.txtSearch.BackColor = Color.White
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnCustomerSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomerSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_showSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Toggles the search panel. On showing, it is placed 600 pixels left of the toolstrip's right
    ''' edge and 10 below its top; a toolstrip ending at x=900 puts the panel at x=300. Hiding moves
    ''' focus to the grid first, so focus is not left on a hidden control.
    ''' </summary>
    Private Sub wp_showSearch()
        Me.Cursor = Cursors.WaitCursor

        Try
            If Me.uegbCustomerSearch.Visible = False Then
                Me.uegbCustomerSearch.Visible = True
                Me.uegbCustomerSearch.Expanded = True
                Me.uegbCustomerSearch.Location = New Point(Me.TlStrip.Right - 600, _
                                                           Me.TlStrip.Top + 10)
               
                Me.txtSearchCustomer.Focus()
            Else
                Me.grdCustomer.Focus()
                Me.uegbCustomerSearch.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub uegbCustomerSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbCustomerSearch.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub uegbCustomerSearch_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbCustomerSearch.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Left Then
                ' The anchor is relative to the box, so it moves by the pointer's offset from the
                ' press point. Pressed at (10,5) and now at (25,8), the box shifts by (15,3).
                Me.uegbCustomerSearch.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads the full active list without clearing the search inputs, so a later Search reapplies
    ''' whatever is still entered.
    ''' </summary>
    Private Sub btnCustomerShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomerShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_fillGrdCustomer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.uegbCustomerSearch.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The close button turns red while hovered and goes back to black in MouseLeave.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "properties Functions"

    ''' <summary>
    ''' Setting the value has no effect on the grid; wp_Ok, wp_Close and Detach each overwrite it on
    ''' their way out.
    ''' </summary>
    Public Property CustomerID() As Long
        Get
            Return wl_CusID
        End Get
        Set(ByVal Value As Long)
            wl_CusID = Value
        End Set
    End Property
#End Region

End Class
