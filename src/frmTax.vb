Imports System.ComponentModel
''' <summary>
''' Maintenance form for tax records. A grid lists every row of the Tax table, and clicking a row
''' copies it into the editor fields and sets wl_TaxID. Save chooses between insert and update from
''' that ID. Delete first checks whether QuotationTax refers to the tax. A movable search panel
''' filters the grid by name, and optionally by percentage or amount. Button availability comes from
''' module rights and is re-applied after each clear and grid click.
''' </summary>
Public Class frmTax : Implements ITransaction


    ''' <summary>
    ''' Key of the tax being edited. A value of 0 means the editor holds a new record, so wp_Save
    ''' inserts instead of updating. Grid clicks set it, and wp_Clear and form closing reset it.
    ''' </summary>
    Dim wl_TaxID As Long
    Dim dt_Tax As DataTable
    ''' <summary>
    ''' Rights flags passed to wf_CheckModuleRights in wp_CheckRightsOnLoad. They are read again on
    ''' every grid click, so they keep their last values between calls.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Point inside SearchBox where the left button was pressed. The drag handler uses it to keep
    ''' that point under the cursor.
    ''' </summary>
    Private ll_mloc As New Point()


    ''' <summary>
    ''' Re-applies the window title whenever the client area changes size, for example on maximise
    ''' or restore.
    ''' </summary>
    Private Sub frmTax_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Tax")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Ctrl+N, Ctrl+S and Ctrl+F work only while the matching button is both enabled and visible.
    ''' The rights checks that disable buttons therefore block the shortcuts as well.
    ''' </summary>
    Private Sub frmTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ln_Response As Long
        Try
            'handle esc key to close frmTax.
            If e.KeyValue = Keys.Escape Then
                ln_Response = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ln_Response = vbYes Then wp_Close()
            End If
            'handle ctrl key shortcuts.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then wp_Clear()
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then wp_Save()
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then wp_ShowSearch()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Order matters here. wp_Fill must bind the grid before wp_AddtableStyles, because the styling
    ''' addresses columns 0 to 5 by index, and those columns exist only once the data source is set.
    ''' The rights check runs before filling, so the buttons are correct when the form first
    ''' appears.
    ''' </summary>
    Private Sub frmTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            SearchBox.BringToFront()
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddtableStyles()
            wp_FillSearch_Text()
            wp_SetControlEdition()

            txtTaxname.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Clears the editor key and the shared form reference held in ObjectForm.ObjFrmTax, and drops
    ''' the table reference.
    ''' </summary>
    Private Sub frmTax_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try
            wl_TaxID = 0

            ObjectForm.ObjFrmTax = Nothing
            dt_Tax = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Grid cells are read by position, matching the SELECT column order: 0 TaxID, 1 TaxName, 2
    ''' TaxPercentage, 3 TaxAmount, 4 TaxAddDeduct, 5 TaxIsActive. The string values reach the Long
    ''' key and the Boolean Checked properties through Visual Basic implicit conversion. Rights are
    ''' re-checked first, so Save is enabled for an existing row only when modify rights are held.
    ''' </summary>
    Private Sub grdTax_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTax.CellClick
        Try
            Call wp_CheckRightsOnGridClick()
            If grdTax.Rows.Count > 0 Then
                errProvider.SetError(txtTaxname, "")
                wl_TaxID = grdTax.CurrentRow.Cells(0).Value.ToString
                txtTaxname.Text = grdTax.CurrentRow.Cells(1).Value.ToString
                txtPercentage.Text = grdTax.CurrentRow.Cells(2).Value.ToString
                txtAmount.Text = grdTax.CurrentRow.Cells(3).Value.ToString
                chkAddTax.Checked = grdTax.CurrentRow.Cells(4).Value.ToString
                chkIsActive.Checked = grdTax.CurrentRow.Cells(5).Value.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Call wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Deletion proceeds only when the form holds a selected key, the user confirms, and
    ''' CanDeleteStatements accepts the usage count query. Otherwise the user is told that
    ''' quotations already use the tax and nothing is deleted.
    ''' </summary>
    Private Sub btnMainDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainDelete.Click
        Dim lc_Statements As New Collection

        Try
            If wl_TaxID > 0 Then
                If MessageBox.Show("Do you wish to delete selected Tax ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The count query looks for quotations that still refer to this tax. Each
                    ' statement added to the collection is handed to CanDeleteStatements in one
                    ' call.
                    lc_Statements.Add("SELECT COUNT(1) FROM QuotationTax WHERE taxID=" & wl_TaxID)
                    If clsDataStore.Access.CanDeleteStatements(lc_Statements) Then
                        Call wp_Delete()
                    Else
                        MsgBox("Could not delete Tax" & _
                                    vbCrLf & "The Selected Tax is already used in one or more of the following modules:" & _
                                    vbCrLf & " - Quotation Tax", MsgBoxStyle.Critical, "QuotationTracker")
                    End If
                End If
            Else
                ' The error marker is placed on the grid, not on a text box, because a row must be
                ' chosen there. wp_Clear later removes it.
                MsgBox("Please select tax to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTax, "Please select tax to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the whole Tax table and ignores any search criteria currently entered.
    ''' </summary>
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filtered query from the base SELECT. A Contains condition on TaxName is always
    ''' added. A second condition on TaxPercentage or TaxAmount is added only when search text is
    ''' present and the combo value is 1 or 2. With "(none)" (value 0) or no selection, only the
    ''' name condition applies. Single quotes are doubled in each value before it reaches the
    ''' builder.
    ''' </summary>
    Private Sub wp_Search()
        Me.Cursor = Cursors.WaitCursor
        Dim lc_Builder As New ClsConditionBuilder()
        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT TaxID,TaxName,TaxPercentage,TaxAmount,TaxAddDeduct,TaxIsActive FROM Tax "
            lc_Builder.BaseQuery = ls_SQL

            lc_Builder.Add("TaxName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSTaxName.Text.Replace("'", "''"), Nothing, True)
            If txtSearchValue.Text <> "" Then
                ' A search value holding any of the listed characters marks the field and leaves
                ' the grid unchanged.
                If HasSpecialChr(txtSearchValue.Text) Then
                    errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchValue, "")
                End If
                Dim ln_searchtext As Object = cboSearchText.SelectedValue
                ' Values 1 and 2 come from the fixed rows built in wp_FillSearch_Text, so the
                ' numbers here must stay in step with that table.
                If ln_searchtext = 1 Then
                    lc_Builder.Add("TaxPercentage", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                ElseIf ln_searchtext = 2 Then
                    lc_Builder.Add("TaxAmount", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                End If
            End If

            ls_SQL = lc_Builder.GetQuery
            grdTax.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdTax.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure marks and focuses its field and returns False.
    ''' The name must be non-blank. Percentage and amount may each be blank, but if given they must
    ''' be numeric. Both may not be non-zero at once. For example, "5" and "0" passes, while "5" and
    ''' "10" fails. If either field is blank, IsNumeric("") is False, so the third check is skipped.
    ''' An exception inside the Try falls through to the end of the function, which returns the
    ''' default False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If Trim(txtTaxname.Text) = "" Then
                errProvider.SetError(txtTaxname, "Please enter a Tax Name")
                txtTaxname.Focus()
                Return False
            Else
                errProvider.SetError(txtTaxname, "")
            End If

            If Trim(txtPercentage.Text) <> "" Then
                If IsNumeric(txtPercentage.Text) = False Then
                    errProvider.SetError(txtPercentage, "Please enter Tax Percentage in Numerical form")
                    txtPercentage.Focus()
                    Return False
                Else
                    errProvider.SetError(txtPercentage, "")
                End If
            Else
                errProvider.SetError(txtPercentage, "")
            End If

            If Trim(txtAmount.Text) <> "" Then
                If IsNumeric(txtAmount.Text) = False Then
                    errProvider.SetError(txtAmount, "Please enter Tax Amount in Numerical form")
                    txtAmount.Focus()
                    Return False
                Else
                    errProvider.SetError(txtAmount, "")
                End If
            Else
                errProvider.SetError(txtAmount, "")
            End If

            ' Only one of percentage or amount may carry a value. A zero in either field counts as
            ' not given, so it does not conflict with the other.
            If IsNumeric(txtPercentage.Text) = True And IsNumeric(txtAmount.Text) = True Then
                If Trim(txtPercentage.Text) <> "" And Trim(txtAmount.Text) <> "" Then
                    If CDbl(Trim(txtPercentage.Text)) <> 0 And CDbl(Trim(txtAmount.Text)) <> 0 Then
                        MsgBox("Please enter Tax Percentage or Tax Amount ", MsgBoxStyle.Critical, "QuotationTracker")
                        errProvider.SetError(txtPercentage, "Please enter Tax Percentage or Tax Amount")
                        errProvider.SetError(txtAmount, "Please enter Tax Percentage or Tax Amount")
                        Return False
                    Else
                        errProvider.SetError(txtPercentage, "")
                        errProvider.SetError(txtAmount, "")
                    End If
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    ''' <summary>
    ''' Inserts a new row. Blank numeric fields become 0, and other values are parsed with CDbl in
    ''' the current culture and rounded to two decimals, so 7.456 is stored as 7.46.
    ''' InvariantCulture then writes them with a dot separator, whatever the user's locale. The
    ''' check boxes are concatenated as their CheckState values. After saving, the grid is reloaded
    ''' and the editor cleared, which sets the key back to 0.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim lc_taxName As String
        Dim ld_taxPercentage As Double
        Dim ld_taxAmount As Double

        Try
            If txtTaxname.Text = "" Then
                lc_taxName = ""
            Else
                lc_taxName = Trim(txtTaxname.Text.Replace("'", "''"))
            End If

            If txtPercentage.Text = "" Then
                ld_taxPercentage = 0
            Else
                ld_taxPercentage = CDbl(txtPercentage.Text)
                ld_taxPercentage = Math.Round(ld_taxPercentage, 2)
            End If

            If txtAmount.Text = "" Then
                ld_taxAmount = 0
            Else
                ld_taxAmount = CDbl(txtAmount.Text)
                ld_taxAmount = Math.Round(ld_taxAmount, 2)
            End If

            ' The return value of InsertStatement is stored as the current key. The wp_Clear call
            ' below then resets it to 0 on success.
            wl_TaxID = clsDataStore.Access.InsertStatement(" INSERT INTO Tax (TaxName,TaxPercentage,TaxAmount,TaxAddDeduct,TaxIsActive) VALUES " & _
                "('" & lc_taxName & "'," & ld_taxPercentage.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ld_taxAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & chkAddTax.CheckState & "','" & chkIsActive.CheckState & "')")

            MsgBox("Tax Saved.", MsgBoxStyle.Information, "QuotationTracker")

            Call wp_Fill()
            Call wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lc_taxName = Nothing
            ld_taxPercentage = Nothing
            ld_taxAmount = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the editor to a new-record state, with both check boxes ticked by default and every
    ''' error marker removed. Re-running the load-time rights check undoes any Save state changed by
    ''' a grid click. For example, with add rights but no modify rights, a grid click disables Save,
    ''' and clearing enables it again.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtAmount.Text = ""
            txtPercentage.Text = ""
            txtTaxname.Text = ""
            wl_TaxID = 0
            chkAddTax.CheckState = CheckState.Checked
            chkIsActive.CheckState = CheckState.Checked
            txtTaxname.Focus()
            wp_CheckRightsOnLoad()
            errProvider.SetError(txtTaxname, "")
            errProvider.SetError(grdTax, "")
            errProvider.SetError(txtPercentage, "")
            errProvider.SetError(txtAmount, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row for wl_TaxID. The grid is refreshed and the editor cleared only when at
    ''' least one row was affected. If nothing was deleted, the form stays as it is without a
    ''' message.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ls_SQL As String
        Dim ln_Result As Integer
        Try
            ls_SQL = "DELETE FROM Tax WHERE taxID=" & wl_TaxID
            ln_Result = clsDataStore.Access.DeleteStatement(ls_SQL)

            If ln_Result > 0 Then
                MsgBox("Tax Deleted.", MsgBoxStyle.Information)
                Call wp_Fill()
                Call wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Updates the row identified by wl_TaxID. Fields are prepared exactly as in wp_Add, with
    ''' blanks as 0, two-decimal rounding and invariant formatting. The grid is then refreshed and
    ''' the editor cleared.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim lc_taxName As String
        Dim ld_taxPercentage As Double
        Dim ld_taxAmount As Double
        Dim ld_Update As Double

        Try
            If txtTaxname.Text = "" Then
                lc_taxName = ""
            Else
                lc_taxName = Trim(txtTaxname.Text.Replace("'", "''"))
            End If
            If txtPercentage.Text = "" Then
                ld_taxPercentage = 0
            Else
                ld_taxPercentage = CDbl(txtPercentage.Text)
                ld_taxPercentage = Math.Round(ld_taxPercentage, 2)
            End If
            If txtAmount.Text = "" Then
                ld_taxAmount = 0
            Else
                ld_taxAmount = CDbl(txtAmount.Text)
                ld_taxAmount = Math.Round(ld_taxAmount, 2)
            End If

            ld_Update = clsDataStore.Access.UpdateStatement("UPDATE Tax SET TaxName='" & lc_taxName & "',TaxPercentage=" & _
                        ld_taxPercentage.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",TaxAmount=" & ld_taxAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",TaxAddDeduct='" & chkAddTax.CheckState & "',TaxIsActive='" & chkIsActive.CheckState & "' WHERE TaxID=" & wl_TaxID)

            MsgBox("Tax Saved.", MsgBoxStyle.Information, "QuotationTracker")

            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lc_taxName = Nothing
            ld_taxPercentage = Nothing
            ld_taxAmount = Nothing
            ld_Update = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Supplies the fixed choices for the search-by combo. The IDs are 0 "(none)", 1 "Percentage"
    ''' and 2 "Amount".
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim dt As New DataTable

        'Fill Search Combo Box data Table with hard coded values
        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByText"

            dr = dt.NewRow
            dr.Item("ID") = 0
            dr.Item("SearchByText") = "(none)"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr.Item("ID") = 1
            dr.Item("SearchByText") = "Percentage"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr.Item("ID") = 2
            dr.Item("SearchByText") = "Amount"
            dt.Rows.Add(dr)
            dr = Nothing


            ' Sorting by display text gives the order "(none)", "Amount", "Percentage", because
            ' "(" sorts before letters. ToTable materialises that sorted view as a new table, so
            ' the combo binds in display order while keeping the same IDs.
            dt.DefaultView.Sort = "SearchByText ASC"
            dt = dt.DefaultView.ToTable()

            cboSearchText.DataSource = dt
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' No item is preselected, so SelectedValue is Nothing until the user picks one.
            ' wp_Search then adds no percentage or amount condition.
            cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebinds the grid to all Tax rows with the same column list as the search. The column
    ''' positions used by the grid click and styling handlers depend on this SELECT order.
    ''' ClearSelection leaves no row highlighted after reload.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String

        Try
            ls_SQL = "SELECT TaxID,TaxName,TaxPercentage,TaxAmount,TaxAddDeduct,TaxIsActive FROM Tax "

            grdTax.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdTax.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
    ''' <summary>
    ''' Saves only when validation passes. A key of 0 means insert, and any other key means update.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() Then
                If wl_TaxID = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Styles the bound columns by index. The ID column and the last column are hidden, and the
    ''' add/deduct column is configured but also hidden. The visible name, percentage and amount
    ''' columns are read-only, so edits happen only through the text boxes.
    ''' </summary>
    Private Sub wp_AddtableStyles()
        Try
            grdTax.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdTax
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Tax Name"
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Percentage (%)"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 90
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False
                .Columns(4).HeaderText = "Add/Deduct"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Applies module rights to the toolbar unless the profile ID is -1, in which case the buttons
    ''' keep their current state. New and Save follow add rights. The second block changes Save only
    ''' when add and modify rights agree. With add True and modify False, Save therefore stays
    ''' enabled from the first block.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try
            If ObjectForm.gl_ProfileID <> -1 Then

                Call wf_CheckModuleRights(6, bw_Add, bw_Modify, bw_Delete)

                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                If bw_Modify = False And bw_Add = False Then
                    btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    btnSave.Enabled = True
                End If

                If bw_Delete = False Then
                    btnMainDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnMainDelete.Enabled = True
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' On a row click, Save follows modify rights alone, since a selected row will be updated, not
    ''' inserted. As on load, a profile ID of -1 skips the check.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify Then
                    btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Edition 1 hides the active flag. Editions 2 and 3 leave every control unchanged.
    ''' </summary>
    Private Sub wp_SetControlEdition()

        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case lg_Edition
                Case 1
                    chkIsActive.Visible = False
                Case 2
                Case 3
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Applies the shared gc_BackColor to the form background and the toolbar.
    ''' </summary>
    Private Sub wp_SetBackColor()

        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The custom toolbar renderer is set after InitializeComponent, because TlStrip exists only
    ''' once the designer code has created it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the search panel. When it is shown, it is expanded and placed 600 pixels left of the
    ''' toolbar's right edge and 10 pixels below its top, and focus moves to the name filter. When
    ''' it is hidden, focus returns to the editor.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSTaxName.Focus()
            Else
                SearchBox.Visible = False
                txtTaxname.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Records the grab point in SearchBox coordinates at the start of a left-button drag.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If (e.Button = MouseButtons.Left) Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the panel by how far the cursor has moved from the grab point. For example, pressing
    ''' at (20,5) and then moving to (30,8) shifts the panel by (10,3), which keeps the grab point
    ''' under the cursor.
    ''' </summary>
    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If (e.Button = MouseButtons.Left) Then
                SearchBox.Location = SearchBox.Location + (e.Location - ll_mloc)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting "(none)" (value 0) disables and empties the search value box, so wp_Search adds no
    ''' percentage or amount condition. Any other choice enables the box for input.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchText.SelectedValue
                Case 0
                    txtSearchValue.Enabled = False
                    txtSearchValue.BackColor = Color.WhiteSmoke
                    txtSearchValue.Text = ""
                Case Else
                    txtSearchValue.Enabled = True
                    txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the panel. Its filter values stay in place for the next time it is shown.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Highlights the close button while the pointer is over it, and the MouseLeave handler below
    ''' restores the colour.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
