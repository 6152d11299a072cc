' Implements the ITransaction operations of the product form against the Product table:
' validation, add, edit, delete, clear, fill and retrieve, plus the search-field list, a guarded
' delete button and keyboard shortcuts. wf_Isvalid checks the inputs, and wp_Add and wp_Edit each
' write inside a transaction and then call wp_Clear and wp_Fill to reset the inputs and reload the
' grid and product combo. wl_ProdID is the shared key for the current record: wp_Retrieve and
' wp_Add set it, wp_Clear sets it to zero, and wp_Edit, wp_Delete and the delete button use it to
' pick the row. Each SQL statement is built by joining strings, and single quotes in text values
' are doubled first.
Option Strict On
Option Explicit On
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "
#End Region
    '--Program to carry out input checks and other validations on data.
    ''' <summary>
    ''' function to carry out input checks and other validations on data
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim li_MsgBox_Ans As Long
        Dim mail_String As String
        Try
            ' Starts as True, and each failing check below sets it to False. Later checks still
            ' run after a failure, so every invalid field gets its error marker in one pass.
            wf_Isvalid = True
            ' The row cap applies only when lg_LicenseType is 1 and lg_Edition is not 1. Any other
            ' combination skips straight to the field checks.
            If lg_LicenseType = 1 And lg_Edition <> 1 Then
                Dim ls_Sql As String
                Dim ll_Count As Long = 0
                ls_Sql = "SELECT COUNT(*) FROM Product"
                ll_Count = CLng(clsDataStore.Access.GetSingleValue(ls_Sql))
                ' Blocks once the table already holds log_DataLock rows or more. For example, with
                ' a cap of 50 and 50 existing products, the 51st save is refused.
                If ll_Count >= log_DataLock Then
                    li_MsgBox_Ans = CLng(MsgBox("You have reached the maximum limit of " & log_DataLock & " trial entries." & vbCrLf & "If you wish to purchase the product, kindly mail us at sales@quotes.example" & vbCrLf & vbCrLf & "Do you wish to mail us now ?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "QuotationTracker"))
                    ' A Yes answer builds a mail link whose subject names Product_Edition and
                    ' hands it to gp_ProcessInfo, with a wait cursor while it runs. Either answer
                    ' ends validation as failed.
                    If li_MsgBox_Ans = vbYes Then
                        mail_String = "mailto:sales@quotes.example?subject=Interested to buy SalesTracker " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        gp_ProcessInfo(mail_String)
                        Me.Cursor = Cursors.Arrow
                    End If
                    wf_Isvalid = False
                    Exit Function
                End If
            End If

            ' The name, price and duplicate checks each select the ProductDetails tab and move
            ' focus to their field, so the last failing check decides where focus ends up.
            If Trim(Me.txtProName.Text) = "" Then
                wf_Isvalid = False
                Me.errProvider.SetError(Me.txtProName, "Please enter a Product Name")
                Me.utcProduct.Tabs("ProductDetails").Selected = True
                Me.txtProName.Focus()
            Else
                Me.errProvider.SetError(Me.txtProName, "")
            End If
            ' A price that is blank or fails IsNumeric counts as invalid, so a value such as "abc"
            ' stops the save, while "12.50" passes.
            If Trim(Me.txtProdPrice.Text) = "" Or Not IsNumeric(Trim(Me.txtProdPrice.Text)) Then
                wf_Isvalid = False
                Me.errProvider.SetError(Me.txtProdPrice, "Please Enter Valid Price in numbers only")
                Me.utcProduct.Tabs("ProductDetails").Selected = True
                Me.txtProdPrice.Focus()
            Else
                Me.errProvider.SetError(Me.txtProdPrice, "")
            End If
            ' The duplicate lookup runs only when a name was entered. Any non-zero result from
            ' wf_DuplicateName is treated as a clash and replaces the name's error text.
            If Trim(Me.txtProName.Text) <> "" Then
                If wf_DuplicateName() <> 0 Then
                    wf_Isvalid = False
                    Me.errProvider.SetError(Me.txtProName, "Duplicate Product")
                    Me.utcProduct.Tabs("ProductDetails").Selected = True
                    Me.txtProName.Focus()
                Else
                    Me.errProvider.SetError(Me.txtProName, "")
                End If
            End If
            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If
            ' Reached only when no check failed, because the block above exits early otherwise.
            wf_Isvalid = True
        Catch ex As Exception
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    '--Program to add a new Record to the table.
    ''' <summary>
    ''' Function to add a new Record to the table
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim lo_Transaction As New clsDataStore.Access.Transaction
        Dim ls_Proname As String
        Dim ls_Proddescription As String
        Dim ls_ProdCode As String
        Dim ll_ProductType_UsrcID As Long
        Dim ld_ProdPrice As Double
        Dim ls_ProdNotes As String
        Dim ls_HSNCode As String
        Dim ls_Unit As String
        Try
            ' Each text field is either blank or has its single quotes doubled, so a name like
            ' O'Neil is written as O''Neil and stays inside the quoted SQL literal.
            If Trim(Me.txtProName.Text) = "" Then
                ls_Proname = ""
            Else
                ls_Proname = Me.txtProName.Text.Replace("'", "''")
            End If
            ' With no product type selected, 0 is stored as the type id.
            If IsNothing(Me.cboProductType.SelectedValue) Then
                ll_ProductType_UsrcID = 0
            Else
                ll_ProductType_UsrcID = CLng(Me.cboProductType.SelectedValue)
            End If
            If Trim(Me.txtProCode.Text) = "" Then
                ls_ProdCode = ""
            Else
                ls_ProdCode = Me.txtProCode.Text.Replace("'", "''")
            End If
            If Trim(Me.txtProDescription.Text) = "" Then
                ls_Proddescription = ""
            Else
                ls_Proddescription = Me.txtProDescription.Text.Replace("'", "''")
            End If
            If Trim(Me.txtHSNCode.Text) = "" Then
                ls_HSNCode = ""
            Else
                ls_HSNCode = Trim(Me.txtHSNCode.Text.Replace("'", "''"))
            End If
            If Trim(Me.txtProdUnit.Text) = "" Then
                ls_Unit = ""
            Else
                ls_Unit = Trim(Me.txtProdUnit.Text.Replace("'", "''"))
            End If
            ' Price is checked again here, so wp_Add refuses a non-numeric price on its own. It
            ' marks the field and returns before any transaction starts.
            If IsNumeric(Trim(Me.txtProdPrice.Text)) Then
                'valid number entered in Price.
                Me.errProvider.SetError(Me.txtProdPrice, "")
                If Trim(Me.txtProdPrice.Text) = "" Then
                    ld_ProdPrice = 0
                Else
                    ' The price is rounded to two decimals, so 19.999 is stored as 20.
                    ld_ProdPrice = Math.Round(CDbl(Me.txtProdPrice.Text), 2)
                End If
            Else
                'not a valid number entered in Price field.
                Me.errProvider.SetError(Me.txtProdPrice, "Please enter numeric value in Price.")
                Me.txtProdPrice.Focus()
                Exit Sub
            End If
            If Trim(Me.txtNotes.Text) = "" Then
                ls_ProdNotes = ""
            Else
                ls_ProdNotes = Me.txtNotes.Text.Replace("'", "''")
            End If
            ' The insert runs inside its own transaction, and any exception in the Try, including
            ' one before BeginTransaction, reaches the rollback in the Catch.
            lo_Transaction.BeginTransaction()
            ' The price is formatted with the invariant culture so the SQL always uses a dot as
            ' the decimal separator. CInt of the check state writes 1 for Checked and 0 for
            ' Unchecked as a quoted value. The return value of InsertStatement is stored in
            ' wl_ProdID.
            wl_ProdID = lo_Transaction.InsertStatement("INSERT INTO Product (prodname,prodcode,proddescription,prodprice,prodIsActive,prodType_usrcID,prodHSNCode,prodNotes,prodUnit) VALUES ('" & ls_Proname & "','" & ls_ProdCode & "','" & ls_Proddescription & "'," & ld_ProdPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & CInt(Me.chkIsActive.CheckState) & "'," & ll_ProductType_UsrcID & ",'" & ls_HSNCode & "','" & ls_ProdNotes & "','" & ls_Unit & "')")
            lo_Transaction.CommitTransaction()
            MsgBox("Product Saved.", MsgBoxStyle.Information, "QuotationTracker")
            ' wp_Clear runs after the insert and sets wl_ProdID back to 0, so the form is left
            ' with no current record. wp_Fill then reloads the grid with the new row.
            wp_Clear()
            wp_Fill()
            Me.txtProName.Focus()
        Catch ex As Exception
            lo_Transaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '--Program to clear input screen
    ''' <summary>
    ''' function to clear input screen
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Setting the key to 0 makes the delete button refuse to act until a record is
            ' retrieved again.
            Me.wl_ProdID = 0 'Primary Key field.
            Me.txtProCode.Text = ""
            Me.txtProDescription.Text = ""
            Me.txtProName.Text = ""
            Me.cboProductType.SelectedIndex = -1
            Me.txtHSNCode.Text = ""
            Me.txtProdUnit.Text = ""
            ' New entries default to active with a price of 0.
            Me.chkIsActive.CheckState = CheckState.Checked
            Me.txtProdPrice.Text = CStr(0)
            Me.txtNotes.Text = ""
            Me.errProvider.SetError(Me.txtProName, "")
            Me.errProvider.SetError(Me.grdProduct, "")
            ' Rights are reapplied after each clear, and this step is reached on every successful
            ' add, edit and delete.
            wp_CheckRightsOnLoad()
            ' The product type combo is reloaded only when wb_Reload_Type was raised elsewhere.
            ' The flag is reset afterwards, so the reload happens once per request.
            If wb_Reload_Type Then
                wp_FillCombo_ProductType()
                wb_Reload_Type = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '--Program to delete record from the table
    ''' <summary>
    ''' function to delete record from the table
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ls_Sql As String
        Dim li_Ans As Integer
        Dim lo_Transaction As New clsDataStore.Access.Transaction
        Try
            lo_Transaction.BeginTransaction()
            ' Deletes by wl_ProdID alone. btnDelete_Click ensures the key is positive and that the
            ' reference checks passed before calling this.
            ls_Sql = "DELETE FROM Product WHERE ProdID = " & wl_ProdID
            li_Ans = lo_Transaction.DeleteStatement(ls_Sql)
            lo_Transaction.CommitTransaction()
            ' Success is reported, and the grid and inputs are refreshed, only when
            ' DeleteStatement reports at least one affected row. Otherwise the commit still
            ' happens but nothing on screen changes.
            If li_Ans > 0 Then
                MsgBox("Product Deleted.", MsgBoxStyle.Information, "QuotationTracker")
                ' The grid is refilled before wp_Clear sets wl_ProdID to 0, so the deleted row is
                ' gone from the list and the form no longer points at it.
                wp_Fill()
                wp_Clear()
                Me.txtProName.Focus()
            End If
        Catch ex As Exception
            lo_Transaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '--Program to edit record of the table
    ''' <summary>
    ''' function to edit record of the table
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim lo_Transaction As New clsDataStore.Access.Transaction
        Dim ls_ProductName As String
        Dim ls_Proddescription As String
        Dim ls_ProdCode As String
        Dim ll_ProductType_UsrcID As Long
        Dim ld_ProductPrice As Double
        Dim ls_Notes As String
        Dim ls_HSNCode As String
        Dim ls_Unit As String
        Dim ll_Count As Long
        Try
            ' Unlike wp_Add, the text values here are trimmed as well as having their quotes
            ' doubled before the update.
            If Trim(Me.txtProName.Text) = "" Then
                ls_ProductName = ""
            Else
                ls_ProductName = Trim(Me.txtProName.Text.Replace("'", "''"))
            End If
            If IsNothing(Me.cboProductType.SelectedValue) Then
                ll_ProductType_UsrcID = 0
            Else
                ll_ProductType_UsrcID = CLng(Me.cboProductType.SelectedValue)
            End If
            If Trim(Me.txtProCode.Text) = "" Then
                ls_ProdCode = ""
            Else
                ls_ProdCode = Trim(Me.txtProCode.Text.Replace("'", "''"))
            End If
            If Trim(Me.txtProDescription.Text) = "" Then
                ls_Proddescription = ""
            Else
                ls_Proddescription = Trim(Me.txtProDescription.Text.Replace("'", "''"))
            End If
            ' The price is not checked for being numeric here. A non-numeric value makes CDbl
            ' throw, and the Catch shows the message.
            If Trim(Me.txtProdPrice.Text) = "" Then
                ld_ProductPrice = 0
            Else
                ld_ProductPrice = Math.Round(CDbl(Me.txtProdPrice.Text), 2)
            End If
            If Trim(Me.txtHSNCode.Text) = "" Then
                ls_HSNCode = ""
            Else
                ls_HSNCode = Trim(Me.txtHSNCode.Text.Replace("'", "''"))
            End If
            If Trim(Me.txtNotes.Text) = "" Then
                ls_Notes = ""
            Else
                ls_Notes = Trim(Me.txtNotes.Text.Replace("'", "''"))
            End If
            If Trim(Me.txtProdUnit.Text) = "" Then
                ls_Unit = ""
            Else
                ls_Unit = Trim(Me.txtProdUnit.Text.Replace("'", "''"))
            End If
            lo_Transaction.BeginTransaction()
            ' Updates every editable column of the row matching wl_ProdID, using the same value
            ' formatting as the insert in wp_Add.
            ll_Count = lo_Transaction.UpdateStatement("UPDATE Product SET ProdName='" & ls_ProductName & "',ProdCode='" & ls_ProdCode & "',ProdDescription='" & ls_Proddescription & "',ProdPrice=" & ld_ProductPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",ProdIsActive = '" & CInt(Me.chkIsActive.CheckState) & "', prodType_usrcID=" & ll_ProductType_UsrcID & ",prodHSNCode='" & ls_HSNCode & "', prodNotes='" & ls_Notes & "' , prodUnit='" & ls_Unit & "' WHERE ProdID=" & wl_ProdID)
            lo_Transaction.CommitTransaction()
            MsgBox("Product Saved.", MsgBoxStyle.Information, "QuotationTracker")
            wp_Clear()
            wp_Fill()
        Catch ex As Exception
            lo_Transaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the list of modules shown when a delete is refused, based on lg_Edition. Standard and
    ''' Professional get an empty list, CloudPremium lists two modules, and Enterprise, Extension
    ''' and Cloud list one.
    ''' </summary>
    Private Function wf_UsedInModules() As String
        Dim ls_Msg As String = ""
        Try
            Select Case lg_Edition
                Case Editions.Standard, Editions.Professional
                    ls_Msg = ""
                Case Editions.Enterprise
                    ls_Msg = " - Quotation Product"
                Case Editions.Extension
                    ls_Msg = " - Quotation Product"
                Case Editions.Cloud
                    ls_Msg = " - Quotation Product"
                Case Editions.CloudPremium
                    ls_Msg = " - Quotation Product" & vbNewLine & " - Team Product"
            End Select
            Return ls_Msg
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    '--Fills datagrid & combo with records from table
    ''' <summary>
    ''' Procedure to Fill datagrid and combo with records from table
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_Sql As String
        Try
            ' The grid receives the key plus the main display columns, sorted by name, and
            ' wp_Retrieve later reads the ProdID column from its current row.
            ls_Sql = " SELECT prodID,prodName, prodCode, prodDescription, prodPrice FROM Product ORDER BY prodName "
            Me.grdProduct.DataSource = clsDataStore.Access.FillStatement(ls_Sql)

            ls_Sql = "SELECT prodID,prodName FROM Product ORDER BY prodName"
            ' The cboSProduct combo is bound to id/name pairs sorted by name, with prodName shown
            ' and prodID as the value.
            Me.cboSProduct.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            Me.cboSProduct.DisplayMember = "prodName"
            Me.cboSProduct.ValueMember = "prodID"
            ' Leaves nothing preselected once rows exist, so no product is chosen automatically.
            If Me.cboSProduct.Items.Count > 0 Then
                Me.cboSProduct.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '-- Fill combobox having field names
    ''' <summary>
    ''' function to fill combobox having field names
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        ' Builds the field list for the search combo in memory, as ID/label pairs from 0 for
        ' "(none)" to 6 for "Notes", and binds it to cboSearchText.
        Me.Cursor = Cursors.WaitCursor
        Dim lo_DataRow As DataRow
        Dim lo_DataTable As New DataTable
        Try
            lo_DataTable.Columns.Add().ColumnName = "ID"
            lo_DataTable.Columns.Add().ColumnName = "SearchByText"
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 0
            lo_DataRow("SearchByText") = "(none)"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 1
            lo_DataRow("SearchByText") = "code"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 2
            lo_DataRow("SearchByText") = "HSN Code"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 3
            lo_DataRow("SearchByText") = "Price"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 4
            lo_DataRow("SearchByText") = "Description"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 5
            lo_DataRow("SearchByText") = "Unit"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            lo_DataRow = lo_DataTable.NewRow
            lo_DataRow("ID") = 6
            lo_DataRow("SearchByText") = "Notes"
            lo_DataTable.Rows.Add(lo_DataRow)
            lo_DataRow = Nothing
            ' Sorting the default view and copying it with ToTable gives a table whose rows are
            ' physically in label order, with "(none)" first because "(" sorts before letters.
            lo_DataTable.DefaultView.Sort = "SearchByText ASC"
            lo_DataTable = lo_DataTable.DefaultView.ToTable()
            ' For Professional, Enterprise, Extension and Cloud, gp_RemoveRow_SearchCombo is
            ' called with IDs 2 and 5, which are the HSN Code and Unit rows. Editions without a
            ' case here, such as Standard and CloudPremium, keep all seven entries.
            Select Case lg_Edition
                Case Editions.Professional
                    gp_RemoveRow_SearchCombo(lo_DataTable, 2)
                    gp_RemoveRow_SearchCombo(lo_DataTable, 5)
                Case Editions.Enterprise
                    gp_RemoveRow_SearchCombo(lo_DataTable, 2)
                    gp_RemoveRow_SearchCombo(lo_DataTable, 5)
                Case Editions.Extension
                    gp_RemoveRow_SearchCombo(lo_DataTable, 2)
                    gp_RemoveRow_SearchCombo(lo_DataTable, 5)
                Case Editions.Cloud
                    gp_RemoveRow_SearchCombo(lo_DataTable, 2)
                    gp_RemoveRow_SearchCombo(lo_DataTable, 5)
            End Select
            Me.cboSearchText.DataSource = lo_DataTable
            Me.cboSearchText.ValueMember = "ID"

            Me.cboSearchText.DisplayMember = "SearchByText"
            Me.cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset outside the Try so that it returns to the arrow even after an error.
        Me.Cursor = Cursors.Arrow
    End Sub
    '--Retrieves details of the current record from the table & display it on screen.
    ''' <summary>
    ''' Procedure to Retrieve details of the current record from the table and display it on screen
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_Sql As String
        Dim ld_Table As New DataTable
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The key comes from the ProdID cell of the grid's current row and is stored before
            ' the lookup. If no row comes back, wl_ProdID still changes while the inputs keep
            ' their old values.
            Me.wl_ProdID = CLng(Me.grdProduct.CurrentRow.Cells.Item("ProdID").Value)
            ls_Sql = "SELECT * FROM Product WHERE ProdID =" & wl_ProdID
            clsDataStore.Access.FillStatement(ls_Sql, ld_Table)
            If ld_Table.Rows.Count > 0 Then
                ' Each nullable column falls back to a blank value, or 0 for the price, so a
                ' database null never reaches a text box.
                Me.txtProName.Text = CStr(IIf(IsDBNull(ld_Table.Rows(0).Item("ProdName")), "", ld_Table.Rows(0).Item("ProdName")))
                If ld_Table.Rows(0).IsNull("prodType_usrcID") Then
                    Me.cboProductType.SelectedValue = 0
                Else
                    ' A stored type id is passed to wp_SetCboProductType to select it, while a
                    ' null type sets the combo's SelectedValue to 0.
                    wp_SetCboProductType(CLng(ld_Table.Rows(0).Item("prodType_usrcID")))
                End If
                Me.txtProDescription.Text = CStr(IIf(IsDBNull(ld_Table.Rows(0).Item("ProdDescription")), "", ld_Table.Rows(0).Item("ProdDescription")))
                Me.txtProCode.Text = CStr(IIf(IsDBNull(ld_Table.Rows(0).Item("Prodcode")), "", ld_Table.Rows(0).Item("Prodcode")))
                Me.txtProdPrice.Text = CStr(IIf(IsDBNull(ld_Table.Rows(0).Item("ProdPrice")), 0, ld_Table.Rows(0).Item("ProdPrice")))
                ' A null active flag shows as unchecked. Otherwise the stored value is converted
                ' with CBool, so 0 shows unchecked and any other number shows checked.
                If ld_Table.Rows(0).IsNull("ProdIsActive") Then
                    Me.chkIsActive.CheckState = CheckState.Unchecked
                Else
                    Me.chkIsActive.Checked = CBool(ld_Table.Rows(0).Item("ProdIsActive"))
                End If
                If ld_Table.Rows(0).IsNull("prodHSNCode") Then
                    Me.txtHSNCode.Text = ""
                Else
                    Me.txtHSNCode.Text = CStr(ld_Table.Rows(0).Item("prodHSNCode"))
                End If
                If ld_Table.Rows(0).IsNull("prodNotes") Then
                    Me.txtNotes.Text = ""
                Else
                    Me.txtNotes.Text = CStr(ld_Table.Rows(0).Item("prodNotes"))
                End If
                If ld_Table.Rows(0).IsNull("prodUnit") Then
                    Me.txtProdUnit.Text = ""
                Else
                    Me.txtProdUnit.Text = CStr(ld_Table.Rows(0).Item("prodUnit"))
                End If
                ' Only the CloudPremium edition shows a notes counter. For example, 12 characters
                ' with a MaxLength of 500 shows "12/500".
                If lg_Edition = Editions.CloudPremium Then
                    Me.lblNotesCount.Text = Me.txtNotes.Text.Length & "/" & Me.txtNotes.MaxLength
                End If

                Me.txtProName.Focus()
                ' Error markers left from an earlier failed save are cleared once a record has
                ' been loaded.
                Me.errProvider.SetError(Me.txtProName, "")
                Me.errProvider.SetError(Me.txtProdPrice, "")
                Me.Cursor = Cursors.Arrow
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Procedure to delete Data of grdProduct 
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lc_TableToCheck As New Collection
        Try
            ' A key of 0, as set by wp_Clear, means no record is loaded, so the grid is marked
            ' with an error instead.
            If Me.wl_ProdID > 0 Then
                If MessageBox.Show("Do you wish to delete selected Product ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Each query counts the rows in another table that reference this product. The
                    ' collection goes to CanDeleteStatements, and wp_Delete runs only when that
                    ' call returns True.
                    lc_TableToCheck.Add("SELECT COUNT(1) FROM EnquiryProduct WHERE prodID=" & wl_ProdID)
                    lc_TableToCheck.Add("Select count(1) from orderProduct where prodid=" & wl_ProdID)
                    lc_TableToCheck.Add("Select count(1) from QuotationDetails where prodid=" & wl_ProdID)
                    lc_TableToCheck.Add("Select count(1) from TeamProducts where prodid=" & wl_ProdID)
                    If clsDataStore.Access.CanDeleteStatements(lc_TableToCheck) Then
                        wp_Delete()
                    Else
                        ' When the product is still referenced, the message lists the modules from
                        ' wf_UsedInModules for the current edition.
                        MsgBox("Could not delete Product" & vbNewLine & "The Selected Product is already used in one or more of the following modules:" & vbNewLine & wf_UsedInModules(), MsgBoxStyle.Critical, "QuotationTracker")
                    End If
                End If
            Else
                MsgBox("Please select product to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.errProvider.SetError(Me.grdProduct, "Please select product to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#Region " Procedures used for reload when any resolution is done "
    ''' <summary>
    ''' Procedure to set Layout of Form 
    ''' </summary>
    Private Sub frmProduct_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The form title is reapplied through gp_SetFormTitle on every client size change,
            ' with a wait cursor while it runs.
            gp_SetFormTitle(Me, "Product")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
    ''' <summary>
    ''' Procedure to use KeyDownEvent of Form
    ''' </summary>
    Private Sub frmProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_Ans As Long
        Try
            ' Escape asks for confirmation, and wp_Close runs only on Yes.
            If e.KeyValue = Keys.Escape Then
                ll_Ans = CLng(MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "QuotationTracker"))
                If ll_Ans = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' KeyData includes every modifier, so only plain Ctrl+N, Ctrl+S and Ctrl+F match,
                ' while combinations such as Ctrl+Shift+S do not.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N 'Ctrl+N pressed
                        ' Each shortcut fires only when its button is both enabled and visible, so
                        ' keyboard users are held to the same rights that govern the buttons.
                        If Me.btnNew.Enabled And Me.btnNew.Visible Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.S 'ctrl+S Pressed
                        If Me.btnSave.Enabled And Me.btnSave.Visible Then
                            wp_Save()
                        End If
                    Case Keys.Control Or Keys.F 'Ctrl+F pressed
                        If Me.btnShowSearch.Enabled And Me.btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
