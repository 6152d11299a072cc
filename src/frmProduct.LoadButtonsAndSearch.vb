' Loads a product maintenance form, routes its buttons and grid clicks to private helpers, and
' builds filtered product queries from the search controls. On load, setup steps run in a fixed
' order: rights, data fill, combos, grid column styling, edition-dependent settings and text
' limits. When saving, wl_ProdID chooses between adding (zero) and editing (nonzero), and closing
' resets it and clears ObjectForm.ObjFrmProduct. Both search paths select the same five product
' columns, matching the column positions that wp_Addtablestyles styles. Most handlers catch
' exceptions and show them in a QuotationTracker message box rather than letting them propagate.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.ComponentModel
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable Declaration"
#End Region

    ''' <summary>
    ''' Order matters here: wp_Addtablestyles indexes grid columns 0 to 4, so the fill calls before
    ''' it must already have given the grid those columns. The cursor is reset in Finally, so it
    ''' returns to the arrow even when a step throws.
    ''' </summary>
    Private Sub frmProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon  ''...Setting icon for form..
            Me.WindowState = FormWindowState.Maximized  ''... To maximize form...
            Me.Text = ""
            wp_CheckRightsOnLoad()
            txtProName.Focus()
            wp_Fill()
            wp_FillCombo_ProductType()
            wp_Addtablestyles()
            wp_SetControlEdition()
            wp_FillSearch_Text()
            wp_FillSearch_Combo()
            wp_SetRemarkLength()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Picks text limits from lg_Edition. For example, edition 5 gives the description 250
    ''' characters and the notes 1000, and empty notes then show "0/1000". Edition values not listed
    ''' (6, or anything else) leave the limits the controls already had.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        Try

            Select Case lg_Edition
                Case 1
                    txtProDescription.MaxLength = 100
                    txtNotes.MaxLength = 100
                Case 2, 3, 4
                    txtProDescription.MaxLength = 250
                    txtNotes.MaxLength = 250
                Case 7
                    txtProDescription.MaxLength = 250
                    txtNotes.MaxLength = 500
                Case 5
                    txtProDescription.MaxLength = 250
                    txtNotes.MaxLength = 1000
            End Select
            ' Counter shows current length over the limit just chosen, so it must run after the
            ' Select to reflect the new MaxLength.
            lblNotesCount.Text = (txtNotes.Text.Length & "/" & txtNotes.MaxLength)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Selects a product type in the combo, adding it to the list if it is missing. Zero clears the
    ''' selection by setting SelectedValue to -1. The combo's DataSource must be a DataTable with
    ''' usrcID and usrcName columns.
    ''' </summary>
    Private Sub wp_SetCboProductType(ByVal TypeID As Long)
        Me.Cursor = Cursors.WaitCursor
        Try
            If TypeID = 0 Then
                cboProductType.SelectedValue = -1
            Else
                cboProductType.SelectedValue = TypeID
                ' SelectedIndex stays -1 when the ID is not among the bound rows. For example,
                ' TypeID 42 absent from the list causes a row (42, name read from usrChild) to be
                ' appended and then selected, and wb_Reload_Type is set to record this.
                If cboProductType.SelectedIndex = -1 Then
                    Dim dtb As DataTable = cboProductType.DataSource
                    Dim dtr As DataRow = dtb.NewRow()
                    ' TypeID is a Long, so only its numeric text is concatenated into the query.
                    Dim typeStr As String = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeID
                    Dim typeTxtValue As String = clsDataStore.Access.GetSingleValue(typeStr)
                    dtr("usrcID") = TypeID
                    dtr("usrcName") = typeTxtValue
                    dtb.Rows.Add(dtr)
                    cboProductType.SelectedValue = TypeID
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Runs after the Catch rather than in Finally; because the Catch swallows every exception,
        ' it is still reached when the lookup fails.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets the save mode to "add" and drops the shared form reference so a later open does not
    ''' reuse this closed instance.
    ''' </summary>
    Private Sub frmProduct_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_ProdID = 0
            ObjectForm.ObjFrmProduct = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to the state of an unsaved new product: fields cleared, price and name
    ''' error marks removed, and no grid row highlighted.
    ''' </summary>
    Private Sub wp_New()
        Try
            wp_Clear()
            txtProName.Focus()
            errProvider.SetError(txtProdPrice, "")
            errProvider.SetError(txtProName, "")
            grdProduct.ClearSelection()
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
    ''' The row count guard skips the work on an empty grid. Fields are cleared before wp_Retrieve
    ''' so values from the previously shown product cannot linger, and rights are checked in between
    ''' for the clicked record.
    ''' </summary>
    Private Sub grdProduct_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProduct.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdProduct.Rows.Count > 0 Then
                wp_Clear()
                wp_CheckRightsOnGridClick()
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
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
    ''' Ignores every search control and lists all products by name, using the same column order as
    ''' wp_Search so the styled columns still line up.
    ''' </summary>
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sta As String
            sta = " SELECT prodID,prodName, prodCode, prodDescription, prodPrice FROM Product ORDER BY prodName "
            grdProduct.DataSource = clsDataStore.Access.FillStatement(sta)
            grdProduct.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub txtProName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProName.TextChanged
        Try
            errProvider.SetError(txtProName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Colours the price as it is typed. "-5" turns red and "12.5" black, while text that does not
    ''' parse, including an empty box, throws in Double.Parse and falls back to the system text
    ''' colour.
    ''' </summary>
    Private Sub txtProdPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdPrice.TextChanged
        Try
            If Double.Parse(txtProdPrice.Text) < 0 Then
                txtProdPrice.ForeColor = Color.Red
            Else
                txtProdPrice.ForeColor = Color.Black
            End If
        Catch
            txtProdPrice.ForeColor = SystemColors.ControlText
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
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written when wf_Isvalid returns False. Otherwise, wl_ProdID being zero routes the
    ''' record to wp_Add, and any other value routes it to wp_Edit.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() Then ''...  Calls to check validation..
                If wl_ProdID = 0 Then
                    Call wp_Add() ''...Saving record if new record..
                Else
                    Call wp_Edit() ''...Updation record if editing existing record..
                End If
            End If ''..End of IF block..
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Each search control that holds a value adds one condition to the builder over the fixed base
    ''' SELECT. If a text box holds a character rejected by HasSpecialChr, the method marks that box
    ''' and exits before any query runs. Finally still resets the cursor on that early exit.
    ''' </summary>
    Private Sub wp_Search()
        Dim filterConditionBuilder As New ClsConditionBuilder()
        Dim stb As String

        Try
            Me.Cursor = Cursors.WaitCursor
            ''''.........Create query............''''
            stb = "SELECT prodID,prodName, prodCode, prodDescription, prodPrice FROM Product"

            filterConditionBuilder.BaseQuery = stb

            ' A chosen product narrows the search to that exact prodID.
            If Not IsNothing(cboSProduct.SelectedValue) Then
                filterConditionBuilder.Add("prodID", _
                                            ClsConditionBuilder.ComparisionOperator.Equals, _
                                            ClsConditionBuilder.DataType.NumericType, _
                                            cboSProduct.SelectedValue, Nothing, True)
            End If
            ' An empty name box adds no condition and clears any earlier error mark on it.
            ' Otherwise single quotes are doubled before the text is handed to the builder as a
            ' contains-match.
            If txtSProductName.Text <> "" Then
                If HasSpecialChr(txtSProductName.Text) Then
                    errProvider.SetError(txtSProductName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSProductName, "")
                    filterConditionBuilder.Add("prodName", _
                                                ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSProductName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSProductName, "")
            End If

            If txtSearchValue.Text <> "" Then
                If HasSpecialChr(txtSearchValue.Text) Then
                    errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    Dim lg_Text As Object
                    errProvider.SetError(txtSearchValue, "")
                    ' The search-by combo decides which column the free text matches: 1 code, 2
                    ' HSN code, 3 price, 4 description, 5 unit, 6 notes. Any other value,
                    ' including no selection, adds no condition.
                    lg_Text = cboSearchText.SelectedValue
                    If lg_Text = 1 Then
                        filterConditionBuilder.Add("prodCode", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lg_Text = 2 Then
                        filterConditionBuilder.Add("prodHSNCode", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lg_Text = 3 Then
                        ' Price is matched as text with Contains, so "5" also matches prices such
                        ' as 15 or 150.
                        filterConditionBuilder.Add("prodPrice", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lg_Text = 4 Then
                        filterConditionBuilder.Add("prodDescription", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lg_Text = 5 Then
                        filterConditionBuilder.Add("prodUnit", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf lg_Text = 6 Then
                        filterConditionBuilder.Add("prodNotes", _
                                                   ClsConditionBuilder.ComparisionOperator.Contains, _
                                                   ClsConditionBuilder.DataType.StringType, _
                                                   txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End If
                End If
            End If

            ' The presence of a value in cboSearchValue triggers this block, but the column comes
            ' from cboSearchCombo. Only ID 1 ("Type") adds a filter, on prodType_usrcID, and
            ' "(none)" adds nothing.
            If Not IsNothing(cboSearchValue.SelectedValue) Then
                Dim lg_Combo As Object
                lg_Combo = cboSearchCombo.SelectedValue
                If lg_Combo = 1 Then
                    filterConditionBuilder.Add("prodType_usrcID", _
                                                ClsConditionBuilder.ComparisionOperator.Equals, _
                                                ClsConditionBuilder.DataType.NumericType, _
                                                cboSearchValue.SelectedValue, Nothing, True)
                End If
            End If

            ' The ordering clause goes after the builder's conditions so it ends the statement.
            stb = filterConditionBuilder.GetQuery
            stb = stb & " order by prodName"
            wp_FillSearchData(stb)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            stb = Nothing
            filterConditionBuilder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-entry list for choosing a combo-based search field: ID 0 "(none)" and ID 1
    ''' "Type". Sorting by display text keeps "(none)" first, because "(" sorts before letters.
    ''' ToTable copies the rows in that sorted order into the table that gets bound.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        Dim dtr As DataRow
        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"
            dtr = dt.NewRow
            dtr("ID") = 0
            dtr("SearchByCombo") = "(none)"
            dt.Rows.Add(dtr)
            dtr = Nothing
            dtr = dt.NewRow
            dtr("ID") = 1
            dtr("SearchByCombo") = "Type"
            dt.Rows.Add(dtr)
            dtr = Nothing
            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable
            cboSearchCombo.DataSource = dt
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' Starts with nothing chosen, so wp_Search adds no type filter until the user picks
            ' one.
            cboSearchCombo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Styles the grid by position: column 0 (prodID) is hidden, and columns 1 to 4 are named Name,
    ''' Code, Description and Price to match the order of the SELECT lists. All shown columns are
    ''' read-only, so edits happen in the form fields rather than the grid.
    ''' </summary>
    Private Sub wp_Addtablestyles()
        Try

            grdProduct.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, Drawing.FontStyle.Bold, GraphicsUnit.Point)
            With grdProduct
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 250
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Code"
                .Columns(2).Width = 160
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 250
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Price"
                .Columns(4).Width = 160
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
