' Part of the quotation form that adapts the screen to the running edition, drives the
' search-value combos and keeps the terms-and-conditions rows of a quotation. wp_SetEdition reads
' lg_Edition once and hides, moves or enables controls for that edition. The search handlers
' enable or clear their input controls, and the search-category combo refills cboSearchValue from
' one of three queries. Term rows live in the shared table wodt_TermsDetails. Picking a template
' in cboTermsName flags the current rows as deleted and appends fresh ones. The grid is bound
' through a row filter that hides the flagged rows, so the table still holds every row that was
' replaced.
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid
Imports clsApp.DatePeriod
Imports ZipHelper.Zip
Imports System.Runtime.Remoting.Messaging
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Excel
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Private Procedures"

#Region "Editon Wise"
    ''' <summary>
    ''' Each edition branch changes only the controls it names; any other control keeps its designer
    ''' settings. Any exception is swallowed without a message, so the layout stays as far as it got
    ''' before the failure.
    ''' </summary>
    Private Sub wp_SetEdition()
        Try

            ' An edition value that matches no Case leaves the form exactly as designed.
            Select Case lg_Edition
                ' Basic and Labour hide the same seven controls: the print drop-down, the
                ' thank-you note and the quotation-type combo with its two buttons.
                Case clsApp.enumEdition.Basic
                    tsddbPrint.Visible = False
                    lblThankYouNote.Visible = False
                    txtThankYouNote.Visible = False
                    lblQuotType.Visible = False
                    cboQuotType.Visible = False
                    btnAddQuotTypeCombo.Visible = False
                    btnRefreshQuotTypeCombo.Visible = False
                ' Same set of hidden controls as Basic.
                Case clsApp.enumEdition.Labour
                    tsddbPrint.Visible = False
                    lblThankYouNote.Visible = False
                    txtThankYouNote.Visible = False
                    lblQuotType.Visible = False
                    cboQuotType.Visible = False
                    btnAddQuotTypeCombo.Visible = False
                    btnRefreshQuotTypeCombo.Visible = False
                ' WFP shows the plain print button instead of the drop-down and hides most
                ' optional fields, the Notes tab and the financial-year navigation. Several
                ' controls are moved more than once here, and only the last Location takes effect.
                ' For example, txtAddress is set to (147, 132), then (147, 102), and ends at (147,
                ' 110).
                Case clsApp.enumEdition.WFP
                    tsddbPrint.Visible = False
                    btnPrint.Visible = True
                    lblDescription.Visible = False
                    txtDescription.Visible = False
                    lblcontactPerson.Visible = False
                    txtContactPerson.Visible = False
                    lblQuotType.Visible = False
                    cboQuotType.Visible = False
                    btnAddQuotTypeCombo.Visible = False
                    btnRefreshQuotTypeCombo.Visible = False
                    tsmiCreateCopy.Visible = False
                    lblTaxNumber.Visible = False
                    txtTaxNumber.Visible = False
                    btnTermConds.Visible = False
                    lblrounding.Visible = False
                    txtRounding.Visible = False
                    btnRound.Visible = False
                    tsddbMore.Visible = False
                    cboTermsName.Visible = False
                    lblThankYouNote.Visible = False
                    txtThankYouNote.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    ' Looks the tab up by its key, so renaming the "Notes" tab key in the designer
                    ' would make this line throw, and the Catch would silently skip every later
                    ' line of this branch.
                    utcQuotation.Tabs("Notes").Visible = False
                    lblAddress.Location = New Point(35, 135)
                    txtAddress.Location = New Point(147, 132)
                    ' A single & in label text marks a keyboard mnemonic, so the doubled && is
                    ' needed to display one literal ampersand.
                    lblTermsName.Text = "Terms && Conditions"
                    tsmiPrevious.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    btnDateFilterSearch.Visible = False
                    btnAddCustomer.Visible = False
                    txtCusName.Size = New Size(301, 23)
                    lblSearchBy2.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    btnShowAll.Location = New Point(17, 85)
                    btnSerach.Location = New Point(348, 85)
                    ' The search box is shrunk because its second search row (lblSearchBy2,
                    ' cboSearchCombo, cboSearchValue) is hidden above, and the two buttons are
                    ' moved up to y = 85.
                    ultraSearchBox.Size = New Size(490, 160)
                    lblCusName.Location = New Point(35, 75)
                    txtCusName.Location = New Point(147, 72)
                    lblAddress.Location = New Point(35, 105)
                    txtAddress.Location = New Point(147, 102)
                    lblCreatedBy.Location = New Point(517, 71)
                    cboCreatedBy.Location = New Point(602, 67)
                    lblCusName.Location = New Point(35, 84)
                    txtCusName.Location = New Point(147, 80)
                    lblAddress.Location = New Point(35, 114)
                    txtAddress.Location = New Point(147, 110)
                    lblCreatedBy.Location = New Point(517, 84)
                    cboCreatedBy.Location = New Point(602, 80)
                ' PurchaseManagement swaps the plain print button for the print drop-down and
                ' hides the description, copy, terms button, thank-you note, team and Notes tab.
                ' lblCreatedBy and cboCreatedBy are positioned twice, and they end at (517, 114)
                ' and (602, 110).
                Case clsApp.enumEdition.PurchaseManagement
                    btnPrint.Visible = False
                    tsddbPrint.Visible = True
                    lblDescription.Visible = False
                    txtDescription.Visible = False
                    tsmiCreateCopy.Visible = False
                    btnTermConds.Visible = False
                    lblThankYouNote.Visible = False
                    txtThankYouNote.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    utcQuotation.Tabs("Notes").Visible = False

                    lblCreatedBy.Location = New Point(517, 106)
                    cboCreatedBy.Location = New Point(602, 102)
                    tsmiPrevious.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    btnDateFilterSearch.Visible = False
                    ' The left column is stacked 30 pixels apart: customer at y = 84, contact at
                    ' 114 and address at 144. The tax number sits lower at 240.
                    lblCusName.Location = New Point(35, 84)
                    btnCustomer.Location = New Point(118, 82)
                    txtCusName.Location = New Point(147, 80)
                    btnAddCustomer.Location = New Point(421, 84)
                    lblcontactPerson.Location = New Point(35, 114)
                    txtContactPerson.Location = New Point(147, 110)
                    lblAddress.Location = New Point(35, 144)
                    txtAddress.Location = New Point(147, 140)
                    lblTaxNumber.Location = New Point(35, 240)
                    txtTaxNumber.Location = New Point(147, 236)
                    ' In the right column, the quotation type takes the top slot at y = 84, with
                    ' its add and refresh buttons placed after the combo at x = 803 and 832.
                    lblQuotType.Location = New Point(517, 84)
                    cboQuotType.Location = New Point(602, 80)
                    btnAddQuotTypeCombo.Location = New Point(803, 83)
                    btnRefreshQuotTypeCombo.Location = New Point(832, 83)
                    lblCreatedBy.Location = New Point(517, 114)
                    cboCreatedBy.Location = New Point(602, 110)
                ' Manufacturing applies exactly the same visibility and positions as
                ' PurchaseManagement, so a layout change for one has to be repeated in the other.
                Case clsApp.enumEdition.Manufacturing
                    btnPrint.Visible = False
                    tsddbPrint.Visible = True
                    lblDescription.Visible = False
                    txtDescription.Visible = False
                    tsmiCreateCopy.Visible = False
                    btnTermConds.Visible = False
                    lblThankYouNote.Visible = False
                    txtThankYouNote.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    utcQuotation.Tabs("Notes").Visible = False
                    lblCreatedBy.Location = New Point(517, 106)
                    cboCreatedBy.Location = New Point(602, 102)
                    tsmiPrevious.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    btnDateFilterSearch.Visible = False
                    lblCusName.Location = New Point(35, 84)
                    btnCustomer.Location = New Point(118, 82)
                    txtCusName.Location = New Point(147, 80)
                    btnAddCustomer.Location = New Point(421, 84)
                    lblcontactPerson.Location = New Point(35, 114)
                    txtContactPerson.Location = New Point(147, 110)
                    lblAddress.Location = New Point(35, 144)
                    txtAddress.Location = New Point(147, 140)
                    lblTaxNumber.Location = New Point(35, 240)
                    txtTaxNumber.Location = New Point(147, 236)
                    lblQuotType.Location = New Point(517, 84)
                    cboQuotType.Location = New Point(602, 80)
                    btnAddQuotTypeCombo.Location = New Point(803, 83)
                    btnRefreshQuotTypeCombo.Location = New Point(832, 83)
                    lblCreatedBy.Location = New Point(517, 114)
                    cboCreatedBy.Location = New Point(602, 110)

                ' Professional keeps the team combo and the print drop-down and stacks quotation
                ' type, team and created-by in the right column at y = 84, 114 and 144. The
                ' financial-year menu items are enabled or disabled from a setting instead of
                ' being hidden.
                Case clsApp.enumEdition.Professional

                    btnPrint.Visible = False
                    ' The FinancialYear object is created only to read IsEnable, then released;
                    ' the flag is copied into a local first.
                    Dim objFin As clsApp.DatePeriod.FinancialYear = New clsApp.DatePeriod.FinancialYear()
                    Dim IsEnable As Boolean = objFin.IsEnable
                    objFin = Nothing

                    lblCusName.Location = New Point(35, 84)
                    btnCustomer.Location = New Point(118, 82)
                    txtCusName.Location = New Point(147, 80)
                    btnAddCustomer.Location = New Point(421, 84)
                    lblcontactPerson.Location = New Point(35, 114)
                    txtContactPerson.Location = New Point(147, 110)
                    lblAddress.Location = New Point(35, 144)
                    txtAddress.Location = New Point(147, 140)
                    lblTaxNumber.Location = New Point(35, 240)
                    txtTaxNumber.Location = New Point(147, 236)
                    lblQuotType.Location = New Point(517, 84)
                    cboQuotType.Location = New Point(602, 80)
                    btnAddQuotTypeCombo.Location = New Point(803, 83)
                    btnRefreshQuotTypeCombo.Location = New Point(832, 83)

                    lblTeam.Location = New Point(517, 114)
                    cboTeam.Location = New Point(602, 110)

                    lblCreatedBy.Location = New Point(517, 144)
                    cboCreatedBy.Location = New Point(602, 140)

                    ' Both menu groups, the tsmiFinan items and the tsmiQFinancialYear items,
                    ' follow the same flag, so they are always enabled or disabled together.
                    If IsEnable = True Then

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
                        tsmiQFinancialYear.Enabled = False
                        tsmiQFinancialYearCurrent.Enabled = False
                        tsmiQFinancialYearNext.Enabled = False
                        tsmiQFinancialYearPrevious.Enabled = False

                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "cbo SearchCombo"
    ''' <summary>
    ''' Value 0 switches the value combo off and clears its selection, and any other value switches
    ''' it on. The second Select then loads the list for categories 1 to 3. Another non-zero value
    ''' would enable the combo but keep whatever list it already held.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            ' SelectedValue is an Object, so the comparison with the integer Case labels relies on
            ' late-bound conversion of the bound value.
            Select Case cboSearchCombo.SelectedValue
                Case 0
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select

            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_Customer_Combo()
                Case 2
                    wp_FillSearch_QuotType_Combo()
                Case 3
                    wp_fillComboEmployee()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        ' Reached even after an error, because the Catch only shows the message, so the wait
        ' cursor is always reset.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "wp_FillSearch_Customer_Combo"
    ''' <summary>
    ''' Loads only active customers, sorted by name, with cusID as the value and cusName as the
    ''' text.
    ''' </summary>
    Private Sub wp_FillSearch_Customer_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The active flag is written through ClsValueParser.BooleanValue, so the literal
            ' placed in the SQL matches however the data store represents True.
            Dim _Sql As String = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(_Sql)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            ' Setting the index to -1 after rebinding leaves nothing selected, so the user must
            ' pick a value rather than get the first row by default.
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "wp_FillSearch_QuotType_Combo"
    ''' <summary>
    ''' Loads the active child entries under parent id 17 of usrChild, sorted by name, into the same
    ''' value combo used by the customer and employee lists.
    ''' </summary>
    Private Sub wp_FillSearch_QuotType_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim _Sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 17 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(_Sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "wp_fillComboEmployee"
    ''' <summary>
    ''' Loads active employees by name; the same cboSearchValue control is rebound each time, so
    ''' only the list for the last chosen category is ever present.
    ''' </summary>
    Private Sub wp_fillComboEmployee()
        Me.Cursor = Cursors.WaitCursor
        Dim _Sql As String
        Try

            _Sql = "SELECT empID,empName from Employee WHERE empIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(_Sql)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            _Sql = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "cboSearchText_SelectionChangeCommitted"
    ''' <summary>
    ''' Category 0 disables the free-text box, greys it and empties it, so no leftover text remains
    ''' for that category. Any other category re-enables it with a white background.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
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
#End Region

#Region "cboTermsName_SelectionChangeCommitted"
    ''' <summary>
    ''' Template 0 only flags the existing term rows as deleted, leaving the quotation with no
    ''' visible terms. Any other template replaces them with that template's terms. Only the
    ''' Professional edition then calls wp_TotalCount.
    ''' </summary>
    Private Sub cboTermsName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTermsName.SelectionChangeCommitted
        Try

            If cboTermsName.SelectedValue = 0 Then

                Call wp_grdTerms_Clear()
            Else

                Call wp_Add_TermsDetails()
            End If

            If lg_Edition = clsApp.enumEdition.Professional Then

                wp_TotalCount()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#Region "wp_AddTableStyle_TermsDetails"

    ''' <summary>
    ''' Styles the grid columns by position, so the grid must already be bound to a table with at
    ''' least five columns in this order. Column 2 is the only visible one, at 800 pixels, and every
    ''' column is read-only. A shorter column set makes the indexer throw, and the error is shown in
    ''' a message box.
    ''' </summary>
    Private Sub wp_AddTableStyle_TermsDetails()
        Try
            grdTerms.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With grdTerms

                .Columns(0).Visible = False
                .Columns(0).HeaderText = "qtcStaticID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).Visible = False
                .Columns(1).HeaderText = "qtID"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Terms"
                .Columns(2).Width = 800
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).Visible = False
                .Columns(3).HeaderText = "IsDeleted"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).Visible = False
                .Columns(4).HeaderText = "IsDirty"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#End Region

#Region "wp_Add_TermsDetails"
    ''' <summary>
    ''' Reads the terms of the selected template in tdID order and appends each one to
    ''' wodt_TermsDetails. For example, with three current rows and a template of two terms, the
    ''' table ends with five rows, three flagged IsDeleted, and the filtered grid shows two.
    ''' </summary>
    Private Sub wp_Add_TermsDetails()
        Try

            Dim _data As DataTable = New DataTable
            Dim _dRow As DataRow = _data.NewRow
            ' SelectedValue is converted to Long implicitly, and the number is concatenated into
            ' the SQL text as the tcID filter.
            Dim _TcID As Long = cboTermsName.SelectedValue
            Dim _Sql As String = "Select tdTerm AS [tdTerms] from TermsDetails WHERE tcID=" & _TcID & " ORDER BY tdID "

            ' The query runs before the clear, so if it throws, the existing rows are left
            ' unflagged and the grid does not change.
            _data = clsDataStore.Access.FillStatement(_Sql)
            Call wp_grdTerms_Clear()

            For Each dRow As DataRow In _data.Rows

                _dRow = dRow
                Dim nRow As DataRow = wodt_TermsDetails.NewRow()
                ' Every row added here gets qtID 0, IsDeleted False and IsDirty True, which marks
                ' it as changed in the table.
                nRow("qtID") = 0
                nRow("qtTerms") = _dRow("tdTerms")
                nRow("IsDeleted") = False
                nRow("IsDirty") = True
                wodt_TermsDetails.Rows.Add(nRow)

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
#End Region

#Region "wp_Add_TermsDetails_Standard"
    ''' <summary>
    ''' Same as wp_Add_TermsDetails, but with no tcID filter, so the terms of every template are
    ''' appended in tdID order.
    ''' </summary>
    Private Sub wp_Add_TermsDetails_Standard()
        Try

            Dim _data As DataTable = New DataTable
            Dim _dRow As DataRow = _data.NewRow
            Dim _Sql As String = "Select tdTerm AS [tdTerms] from TermsDetails ORDER BY tdID "

            _data = clsDataStore.Access.FillStatement(_Sql)
            Call wp_grdTerms_Clear()

            For Each dRow As DataRow In _data.Rows

                _dRow = dRow
                Dim nRow As DataRow = wodt_TermsDetails.NewRow()
                nRow("qtID") = 0
                nRow("qtTerms") = _dRow("tdTerms")
                nRow("IsDeleted") = False
                nRow("IsDirty") = True
                wodt_TermsDetails.Rows.Add(nRow)

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
#End Region

#Region "wp_grdTerms_Clear"
    ''' <summary>
    ''' Rows are flagged rather than removed, so they stay in wodt_TermsDetails and only the
    ''' filtered view hides them. Changing field values inside the loop is allowed because the Rows
    ''' collection itself is not modified. An empty table simply does nothing.
    ''' </summary>
    Private Sub wp_grdTerms_Clear()
        Try

            For Each dRow As DataRow In wodt_TermsDetails.Rows

                ' IsDirty is set together with IsDeleted, so a flagged row also counts as changed.
                dRow("IsDeleted") = True
                dRow("IsDirty") = True

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#End Region

#Region "wp_fillgrd_TermsDetails_Datatable"

    ''' <summary>
    ''' Binding the DataTable makes the grid use its DefaultView, so the filter set first hides
    ''' every row flagged IsDeleted, including those flagged later by wp_grdTerms_Clear.
    ''' </summary>
    Private Sub wp_fillgrd_TermsDetails_Datatable()
        Try

            wodt_TermsDetails.DefaultView.RowFilter = "IsDeleted=false"
            grdTerms.DataSource = wodt_TermsDetails

        Catch ex As Exception
            ' Unlike the other handlers, this one appends the caption text to the message and
            ' shows a plain OK box with no title.
            MsgBox(ex.Message & "QuotationTracker", MsgBoxStyle.OkOnly, Nothing)

        End Try
    End Sub

#End Region

#End Region

#End Region

End Class
