' Sets up the quotation form's display and permissions: it styles the columns of the quotation,
' product and tax grids, binds the product and tax tables, arranges the search panel and menus for
' each edition, and enables buttons from access rights. Most branches depend on the shared edition
' value lg_Edition. The rights flags bw_Add, bw_Modify, bw_Print and bw_Delete are passed to
' wf_CheckModuleRights in wp_CheckRightsOnLoad, and wp_CheckRightsOnGridClick reads bw_Modify
' afterwards. Grid columns are addressed by position, so the styling methods work only after each
' grid has been bound to a source with enough columns.
Imports System
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win


Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form

    Implements ITransaction

#Region "Working Procedures (wpc_)"


    ''' <summary>
    ''' Sets header text, width and visibility for the quotation and product grids by column index.
    ''' The quotation grid needs at least 9 columns and the product grid at least 16. If a grid has
    ''' fewer, the index throws, the Catch shows the message, and every column after the failing one
    ''' stays unstyled.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            ' The bold header font is applied before any column is touched, so headers get it even
            ' if a later index fails.
            grdQuotation.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdProducts.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With grdQuotation
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "Quotation ID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Quotation No."
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Lead No gets a header and width only for editions other than 1 and 2.
                If lg_Edition <> 1 And lg_Edition <> 2 Then
                    .Columns(3).HeaderText = "Lead No"
                    .Columns(3).Width = 150
                    .Columns(3).Resizable = DataGridViewTriState.True
                    .Columns(3).ReadOnly = True
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(3).Visible = False
                End If

                ' Whatever the branch above did, column 3 ends up hidden for every edition. The
                ' header and width set above stay on the column.
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Customer"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Name"
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Net Amount"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The Team column is shown only for edition 5. Every other edition, including
                ' unknown values, hides column 7.
                If lg_Edition = 5 Then
                    .Columns(7).HeaderText = "Team"
                    .Columns(7).Width = 120
                    .Columns(7).ReadOnly = True
                    .Columns(7).Resizable = DataGridViewTriState.True
                    .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(7).Visible = False
                End If


                ' For edition 3 the Customer column is hidden, but the Name column next to it
                ' stays visible.
                If lg_Edition = 3 Then
                    .Columns(4).Visible = False
                End If


                ' Created By is shown for editions 3, 4, 5 and 7. For example, edition 1 or 6
                ' falls to Case Else and hides column 8.
                Select Case lg_Edition
                    Case 3, 4, 5, 7
                        .Columns(8).HeaderText = "Created By"
                        .Columns(8).Width = 150
                        .Columns(8).Resizable = DataGridViewTriState.True
                        .Columns(8).ReadOnly = True
                        .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        .Columns(8).Visible = False
                End Select


            End With

            ' In the product grid, columns 0 to 2 and 4 are always hidden, and only the
            ' descriptive and amount columns are labelled.
            With grdProducts
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Product"
                .Columns(3).Width = 120
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).Visible = False

                ' Brand is shown for editions 4, 5 and 7. For example, edition 3 hides column 5
                ' while Model beside it stays visible.
                If lg_Edition = 5 Or lg_Edition = 7 Or lg_Edition = 4 Then
                    .Columns(5).HeaderText = "Brand"
                    .Columns(5).Width = 120
                    .Columns(5).Resizable = DataGridViewTriState.True
                    .Columns(5).ReadOnly = True
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(5).Visible = False
                End If


                .Columns(6).HeaderText = "Model"
                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Quantity"
                .Columns(7).Width = 90
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The Unit column is shown only for edition 5.
                If lg_Edition = 5 Then
                    .Columns(8).HeaderText = "Unit"
                    .Columns(8).Width = 90
                    .Columns(8).Resizable = DataGridViewTriState.True
                    .Columns(8).ReadOnly = True
                    .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(8).Visible = False

                End If


                .Columns(9).HeaderText = "Rate"
                .Columns(9).Width = 80
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Both discount columns are hidden together for editions 1 to 3. Any other edition
                ' value, including 6, shows them.
                If lg_Edition = 1 Or lg_Edition = 2 Or lg_Edition = 3 Then
                    .Columns(10).Visible = False
                    .Columns(11).Visible = False
                Else
                    .Columns(10).HeaderText = "Discount %"
                    .Columns(10).Width = 120
                    .Columns(10).Resizable = DataGridViewTriState.True
                    .Columns(10).ReadOnly = True
                    .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(11).HeaderText = "Discount"
                    .Columns(11).Width = 120
                    .Columns(11).Resizable = DataGridViewTriState.True
                    .Columns(11).ReadOnly = True
                    .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If


                .Columns(12).HeaderText = "Amount"
                .Columns(12).Width = 80
                .Columns(12).Resizable = DataGridViewTriState.True
                .Columns(12).ReadOnly = True
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(13).HeaderText = "Description"
                .Columns(13).Width = 300
                .Columns(13).Resizable = DataGridViewTriState.True
                .Columns(13).ReadOnly = True
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 14 is always hidden and gets no header.
                .Columns(14).Visible = False

                ' Column 15 is hidden first but still gets the IsDirty header and width, so those
                ' settings apply if it is ever made visible.
                .Columns(15).Visible = False
                .Columns(15).HeaderText = "IsDirty"
                .Columns(15).Width = 100
                .Columns(15).Resizable = DataGridViewTriState.True
                .Columns(15).ReadOnly = True
                .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the tax grid by position, leaving only Tax Name, % and Amount (columns 4, 7 and 8)
    ''' visible. The grid must be bound to a source with at least 11 columns before this runs.
    ''' </summary>
    Private Sub wp_AddTableStyles_TaxDetails()
        Try
            grdTax.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With grdTax
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False


                .Columns(4).HeaderText = "Tax Name"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).Visible = False
                .Columns(6).Visible = False

                .Columns(7).HeaderText = "%"
                .Columns(7).Width = 60
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Amount"
                .Columns(8).Width = 90
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Column 9 is hidden without any header or width.
                .Columns(9).Visible = False

                ' Like the product grid's IsDirty column, column 10 is hidden but still given a
                ' header and width.
                .Columns(10).Visible = False
                .Columns(10).HeaderText = "IsDirty"
                .Columns(10).Width = 90
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).ReadOnly = True
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The filter is set on the table's DefaultView, which a DataGridView bound to a DataTable
    ''' displays. Rows flagged IsDeleted stay in wodt_Qproducts but are not shown.
    ''' </summary>
    Private Sub wp_Fill_Quotproducts()
        Try
            ' The filter is applied before the grid is bound, so the grid never lists deleted
            ' rows.
            wodt_Qproducts.DefaultView.RowFilter = "IsDeleted=false"
            grdProducts.DataSource = wodt_Qproducts
        Catch ex As Exception
            MsgBox(ex.Message + "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Filters wodt_Qtax to non-deleted rows and binds it to grdTax. A temporary frmQuotTax is
    ''' created and its grid is bound to the same table. The Finally block then unbinds and disposes
    ''' it whether or not binding succeeded, so only grdTax stays bound.
    ''' </summary>
    Private Sub wp_Fill_QuotTax()
        Dim lFrm As New frmQuotTax()
        Try
            wodt_Qtax.DefaultView.RowFilter = "IsDeleted=false"

            lFrm.grdtax.DataSource = wodt_Qtax
            grdTax.DataSource = wodt_Qtax
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' The temporary grid is detached before Dispose, so the disposed form keeps no binding
            ' to the shared tax table.
            lFrm.grdtax.DataSource = Nothing
            lFrm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the common back colour from BasCommon to the form, toolbar and search box. The
    ''' search box header and content areas blend from that colour to white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            ultraSearchBox.HeaderCollapsedAppearance.BackColor = BasCommon.gc_BackColor
            ultraSearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            ultraSearchBox.HeaderExpandedAppearance.BackColor = BasCommon.gc_BackColor
            ultraSearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            ultraSearchBox.ContentAreaAppearance.BackColor = BasCommon.gc_BackColor
            ultraSearchBox.ContentAreaAppearance.BackColor2 = Color.White
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Selects an entry in the customer combo using the passed number as its value. Zero counts as
    ''' none and maps to -1. The cursor is reset after the Try block, so it returns to the arrow
    ''' even when an error is caught.
    ''' </summary>
    Private Sub wp_SetCboCustomer(ByVal EnquiryNo As Long)

        Me.Cursor = Cursors.WaitCursor
        Try
            If EnquiryNo = 0 Then
                cboCustomer.SelectedValue = -1
            Else
                Dim lrw_Newrow As DataRow
                Dim lo_Dt As DataTable
                Dim ls_SQL As String
                Dim ls_CustomerValue As String
                cboCustomer.SelectedValue = EnquiryNo
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Adjusts tabs, search panel layout and menu items for the current edition. Editions 3, 4, 5
    ''' and 7 each change something. Edition 6 and any other value leave the designer layout as it
    ''' is.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case lg_Edition

                Case 3
                    ' Edition 3 removes the Notes tab and moves the address and search controls to
                    ' fixed positions that fit the narrower 315 pixel search box.
                    utcQuotation.Tabs("Notes").Visible = False

                    lblAddress.Location = New Point(35, 135)
                    txtAddress.Location = New Point(147, 132)


                    lblSCustomerName.Location = New Point(26, 19)
                    txtSCustomerName.Location = New Point(88, 16)

                    btnSerach.Location = New Point(110, 50)
                    btnShowAll.Location = New Point(195, 50)
                    ultraSearchBox.Width = 315

                    ' Height is assigned only between expanding and collapsing the box, so the
                    ' value is given to its expanded state. The box ends up collapsed.
                    ultraSearchBox.Expanded = True
                    ultraSearchBox.Height = 115

                    ultraSearchBox.Expanded = False

                ' Editions 4 and 7 use the same layout: no terms button, a 285 pixel search box
                ' with an expanded height of 148, and no team filter.
                Case 4
                    btnTermConds.Visible = False

                    lblSCustomerName.Location = New Point(10, 36)
                    txtSCustomerName.Location = New Point(80, 35)

                    btnSerach.Location = New Point(102, 75)
                    btnShowAll.Location = New Point(188, 75)
                    ultraSearchBox.Width = 285
                    ultraSearchBox.Expanded = True
                    ultraSearchBox.Height = 148
                    ultraSearchBox.Expanded = False

                    lblTeam.Visible = False
                    cboTeam.Visible = False

                Case 7
                    btnTermConds.Visible = False

                    lblSCustomerName.Location = New Point(10, 36)
                    txtSCustomerName.Location = New Point(80, 35)

                    btnSerach.Location = New Point(102, 75)
                    btnShowAll.Location = New Point(188, 75)
                    ultraSearchBox.Width = 285
                    ultraSearchBox.Expanded = True
                    ultraSearchBox.Height = 148
                    ultraSearchBox.Expanded = False

                    lblTeam.Visible = False
                    cboTeam.Visible = False

                Case 5
                    ' A FinancialYear object is created only to read IsEnable, then released.
                    Dim lb_FinYear As Boolean
                    Dim ofinYear As New clsApp.DatePeriod.FinancialYear()
                    lb_FinYear = ofinYear.IsEnable
                    ofinYear = Nothing


                    ' Only the tsmiFinan* items follow IsEnable. The tsmiQFinancialYear* items are
                    ' enabled in both branches.
                    If lb_FinYear = True Then
                        tsmiFinancialYear.Enabled = True
                        tsmiFinanCurrent.Enabled = True
                        tsmiFinanNext.Enabled = True
                        tsmiFinanPrevious.Enabled = True

                        tsmiQFinancialYear.Enabled = True
                        tsmiQFinancialYearCurrent.Enabled = True
                        tsmiQFinancialYearNext.Enabled = True
                        tsmiQFinancialYearPrevious.Enabled = True
                    Else
                        tsmiFinancialYear.Enabled = False
                        tsmiFinanCurrent.Enabled = False
                        tsmiFinanNext.Enabled = False
                        tsmiFinanPrevious.Enabled = False

                        tsmiQFinancialYear.Enabled = True
                        tsmiQFinancialYearCurrent.Enabled = True
                        tsmiQFinancialYearNext.Enabled = True
                        tsmiQFinancialYearPrevious.Enabled = True
                    End If

                ' Edition 6 matches this Case, and nothing changes for it.
                Case 6
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' When a grid row is clicked, sets the Save button from the modify right. A profile ID of -1
    ''' leaves every button unchanged. Any other profile enables Save only when bw_Modify is True.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try

            If ObjectForm.gl_ProfileID = -1 Then
                'nothing -all rights are enabled
            Else
                If bw_Modify = True Then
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
    ''' Loads the module rights for the menu that opened the form, then enables or disables buttons
    ''' to match them. A profile ID of -1 skips all of this, so the buttons keep their designer
    ''' state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID = -1 Then
                'nothing -all rights are enabled
            Else
                ' Each calling menu maps to its own module number, and the rights flags are passed
                ' to wf_CheckModuleRights for that module. For a CallingMenu not listed, the flags
                ' keep whatever values they already had.
                Select Case CallingMenu
                    Case CallingMenuList.Quotations
                        wf_CheckModuleRights(15, bw_Add, bw_Modify, bw_Print, _
                                bw_Delete)
                    Case CallingMenuList.QuotationsGenerate
                        wf_CheckModuleRights(78, bw_Add, bw_Modify, bw_Print, _
                                  bw_Delete)
                    Case CallingMenuList.SaleOrder
                        wf_CheckModuleRights(79, bw_Add, bw_Modify, bw_Print, _
                                bw_Delete)

                    Case CallingMenuList.SaleOrderGenerate
                        wf_CheckModuleRights(64, bw_Add, bw_Modify, bw_Print, _
                               bw_Delete)
                End Select


                ' The add right alone controls New, Create Copy and, at first, Save.
                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                    tsmiCreateCopy.Enabled = False

                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                    tsmiCreateCopy.Enabled = True
                End If

                ' This block changes Save only when both rights agree. In the mixed cases the
                ' value from the add check stands. For example, add False with modify True leaves
                ' Save disabled, and add True with modify False leaves it enabled.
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

                ' Printing rights control both the Print button and the print drop-down together.
                If bw_Print = True Then
                    btnPrint.Enabled = True
                    tsddbPrint.Enabled = True
                Else
                    btnPrint.Enabled = False
                    tsddbPrint.Enabled = False
                End If

                ' The add-quotation-type button copies the enabled state of the main window's
                ' mnuParameter menu tool.
                btnAddQuotTypeCombo.Enabled = BasCommon.ow_Main.utmMenu.Tools.Item("mnuParameter").SharedProps.Enabled
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the given query through clsDataStore and shows the resulting table in the quotation
    ''' grid. The grid's selection is cleared afterwards so no row starts out selected.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL As Object)
        Try

            Dim lo_DT As DataTable
            lo_DT = clsDataStore.Access.FillStatement(ls_SQL)
            grdQuotation.DataSource = lo_DT
            grdQuotation.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Selects a quotation type in the combo, where zero means none and maps to -1. If the ID is
    ''' not in the combo's list, its name is read from usrChild and a row is appended to the combo's
    ''' DataTable. It is then selected again and wb_Reload_Type is set.
    ''' </summary>
    Private Sub wp_SetCboQuotationType(ByVal TypeID As Long)
        Me.Cursor = Cursors.WaitCursor
        Try
            If TypeID = 0 Then
                cboQuotType.SelectedValue = -1
            Else
                cboQuotType.SelectedValue = TypeID
                ' SelectedIndex of -1 right after assigning the value means the ID was not among
                ' the loaded items. For example, if TypeID 42 is missing, a row (42, name from
                ' usrChild) is added and then selected.
                If cboQuotType.SelectedIndex = -1 Then
                    Dim lrw_Newrow As DataRow
                    Dim lo_Dt As DataTable
                    Dim ls_SQL As String
                    Dim ls_StockValue As String
                    ' The combo's DataSource must be a DataTable with usrcID and usrcName columns.
                    ' Anything else fails here or on the Item assignments and is reported by the
                    ' Catch.
                    lo_Dt = cboQuotType.DataSource
                    lrw_Newrow = lo_Dt.NewRow()
                    ls_SQL = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeID
                    ls_StockValue = clsDataStore.Access.GetSingleValue(ls_SQL)
                    lrw_Newrow.Item("usrcID") = TypeID
                    lrw_Newrow.Item("usrcName") = ls_StockValue
                    lo_Dt.Rows.Add(lrw_Newrow)
                    cboQuotType.SelectedValue = TypeID
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like wp_SetCboQuotationType for the terms combo. A missing tcID is looked up in Terms,
    ''' appended to the combo's DataTable and selected, and wb_Reload_QuotationTerms is set.
    ''' </summary>
    Private Sub wp_SetCboQuotationTerms(ByVal TcID As Long)

        Me.Cursor = Cursors.WaitCursor
        Try
            If TcID = 0 Then
                cboTermsName.SelectedValue = -1
            Else
                cboTermsName.SelectedValue = TcID

                Dim lrw_Newrow As DataRow
                Dim lo_Dt As DataTable
                Dim ls_SQL As String
                Dim ls_TearmValue As String
                ' The new row is built only when assigning the value left nothing selected. This
                ' means the ID was not among the combo's rows.
                If cboTermsName.SelectedIndex = -1 Then
                    lo_Dt = cboTermsName.DataSource
                    lrw_Newrow = lo_Dt.NewRow()
                    ls_SQL = "SELECT tcName FROM Terms WHERE tcID=" & TcID
                    ls_TearmValue = clsDataStore.Access.GetSingleValue(ls_SQL)
                    lrw_Newrow.Item("tcID") = TcID
                    lrw_Newrow.Item("tcName") = ls_TearmValue
                    lo_Dt.Rows.Add(lrw_Newrow)
                    cboTermsName.SelectedValue = TcID
                    wb_Reload_QuotationTerms = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Interface Procedures (ip_)"

    ''' <summary>
    ''' Builds the designer controls first, then gives the toolbar and each context menu a
    ''' ClsToolbarRenderer, so the renderers replace those set up by InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        'for ToolStrip Tlstrip 
        Me.TlStrip.Renderer = New ClsToolbarRenderer

        'For ContextMenu
        Me.cmsProducts.Renderer = New ClsToolbarRenderer
        Me.cmsTax.Renderer = New ClsToolbarRenderer
        Me.cmsQuickDateQ.Renderer = New ClsToolbarRenderer
        Me.Cmsquickdates.Renderer = New ClsToolbarRenderer
    End Sub

#Region "Variables"

    Public ll_mloc As New Point
#End Region

#End Region

#Region "Controls and Structures"

#Region "Controls"


    ''' <summary>
    ''' Calls wp_ShowSearch when the search button is clicked. Errors are caught here as well as
    ''' inside wp_ShowSearch.
    ''' </summary>
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the search box. When it becomes visible, it is expanded and placed 600 pixels left
    ''' of the toolbar's right edge and 10 below its top. The customer-name box gets focus and the
    ''' date filter group is hidden. Hiding the box changes nothing else.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            ultraSearchBox.Visible = Not ultraSearchBox.Visible

            If ultraSearchBox.Visible = True Then
                ultraSearchBox.Expanded = True
                ultraSearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSCustomerName.Focus()
                uegbDateFilter.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Structures"

    ''' <summary>
    ''' A DataTable field created together with the form.
    ''' </summary>
    Private wodt_TermsDetails As New DataTable
    ''' <summary>
    ''' Set to True by wp_SetCboQuotationType when it appends a quotation type row that was missing
    ''' from the combo.
    ''' </summary>
    Private wb_Reload_Type As Boolean = False
    ''' <summary>
    ''' Set to True by wp_SetCboQuotationTerms when it appends a terms row that was missing from the
    ''' combo.
    ''' </summary>
    Private wb_Reload_QuotationTerms As Boolean = False
    Private wb_Reload_CreatedBy As Boolean = False
    Private wb_Reload_Team As Boolean = False
#End Region


#End Region

End Class
