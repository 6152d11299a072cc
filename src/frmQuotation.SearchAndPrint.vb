' Searches, lists and prints quotations for this form, and sets up the in-memory tables that hold
' a quotation's lines and taxes. wp_Search builds a SELECT over QuotationHeader with customer,
' enquiry and employee joins, plus a team join when lg_Edition is 5. It narrows the query by the
' menu the form was opened from, adds the search-box conditions through ClsConditionBuilder, and
' passes the final text to wp_FillSearchData. wp_GetReport picks a report file by edition and
' license values and fills the letterhead fields from the form-level pRt* values (loaded by
' wp_Set_ReportTitle_ControlPanel) or from the team table, which wp_Get_ReportTitle_Team must load
' before wp_Set_ReportTitle_Team reads it. TableFormat defines the columns of wodt_Qproducts and
' wodt_Qtax before calling the fill methods that populate them.
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Builds the grid query in three layers: the base SELECT, a scope filter from CallingMenu and
    ''' the wl_Title_* values, and the optional search-box conditions. When showAll is True only the
    ''' search-box layer is skipped, so the menu scope still applies.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        Dim wsql As String = ""
        Dim wc As New ClsConditionBuilder
        Try
            Cursor = Cursors.WaitCursor
            Dim wcontindex As Object
            Dim wcomboindex As Object
            ' This check on the customer-name box runs even when showAll is True, so a bad value
            ' there also blocks Show All. Exit Sub inside the Try still runs the Finally block,
            ' which restores the cursor.
            If HasSpecialChr(txtSCustomerName.Text) = True Then
                errProvider.SetError(txtSCustomerName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                Exit Sub
            Else
                errProvider.SetError(txtSCustomerName, "")
            End If

            ' Edition value 5 adds a Team join and returns tName. Other editions return a constant
            ' empty Team column instead, so both queries have nine columns in the same positions.
            ' The nested parentheses group each join pair, which is the form Access SQL needs for
            ' more than one join.
            If lg_Edition = 5 Then
                wsql = " SELECT qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," & _
                      "Customer.cusName as [Customer]," & _
                      "qh.qhName, qh.qhNetAmount, Team.tName, emp.empName AS [Created By] " & _
                      "FROM (((QuotationHeader qh  LEFT JOIN Customer ON Customer.cusID=qh.cusID) " & _
                      " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
                      " LEFT JOIN Employee emp ON emp.empID=qh.empID) " & _
                      " LEFT JOIN Team ON Team.tID=qh.tID "
            Else
                wsql = " SELECT qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," & _
                        "Customer.cusName as [Customer]," & _
                        "qh.qhName, qh.qhNetAmount, '' AS Team, emp.empName AS [Created By] " & _
                        "FROM ((QuotationHeader qh  LEFT JOIN Customer ON Customer.cusID=qh.cusID) " & _
                        " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
                        " LEFT JOIN Employee emp ON emp.empID=qh.empID "

            End If

            ' Appends the scope WHERE clause before the builder sees the query. A team or employee
            ' value of -1 means that filter is left out. For example, MyQuotation with empID 12
            ' and TeamID -1 yields " WHERE qh.empID =12" with no tID part.
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case CallingMenuList.MyQuotation
                        wsql = wsql & " WHERE qh.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            wsql = wsql & " AND qh.tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.TeamQuotation
                        wsql = wsql & " WHERE qh.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            wsql = wsql & " AND qh.tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.TeamMemberQuotation
                        ' An employee value of 0 means every member of the team. Any other value
                        ' restricts the results to that employee within the team.
                        If wl_Title_empID = 0 Then
                            wsql = wsql & " WHERE qh.tID =" & wl_Title_TeamID
                        Else
                            wsql = wsql & " WHERE qh.tID =" & wl_Title_TeamID
                            wsql = wsql & " AND qh.empID=" & wl_Title_empID
                        End If
                    Case CallingMenuList.QuotationTracker
                        ' When both values are -1 nothing is appended, so the tracker lists
                        ' quotations from every team and employee.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wsql = wsql & ""
                        Else
                            If wl_Title_empID = 0 Then
                                wsql = wsql & " WHERE qh.tID =" & wl_Title_TeamID
                            Else
                                wsql = wsql & " WHERE qh.tID =" & wl_Title_TeamID
                                wsql = wsql & " AND qh.empID=" & wl_Title_empID
                            End If
                        End If
                End Select
            Else
                ' Outside edition 5, MyQuotation filters on the global gl_EmpID rather than
                ' wl_Title_empID. The tracker filters only when wl_Title_empID is zero or more, so
                ' a negative value lists everyone. Any other CallingMenu value gets no scope
                ' filter.
                Select Case CallingMenu
                    Case CallingMenuList.MyQuotation
                        wsql = wsql & " WHERE qh.empID = " & gl_EmpID
                    Case CallingMenuList.QuotationTracker
                        If wl_Title_empID >= 0 Then
                            wsql = wsql & " WHERE qh.empID=" & wl_Title_empID
                        End If
                End Select
            End If

            ' The scope-filtered text becomes the builder's base query. The conditions added below
            ' are combined with it when GetQuery is called.
            wc.BaseQuery = wsql
            If showAll = False Then
                If Not txtSCustomerName.Text = "" Then
                    ' Despite the box name, this matches the quotation header's qhName column, not
                    ' the joined customer name. Single quotes are doubled so that they stay
                    ' literal inside the SQL string.
                    wc.Add("qh.qhName", _
                    ClsConditionBuilder.ComparisionOperator.Contains, _
                    ClsConditionBuilder.DataType.StringType, txtSCustomerName.Text.Replace("'", "''"), Nothing, True)
                End If

                If Not txtSearchValue.Text = "" Then
                    If HasSpecialChr(txtSearchValue.Text) = True Then
                        errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                        Exit Sub
                    Else
                        errProvider.SetError(txtSearchValue, "")
                    End If
                    ' The value of cboSearchText chooses which header text column txtSearchValue
                    ' is matched against (1 to 5). Any other value adds no condition, even when
                    ' the box has text.
                    wcontindex = cboSearchText.SelectedValue
                    If wcontindex = 1 Then
                        wc.Add("qh.qhContactPerson", _
                        ClsConditionBuilder.ComparisionOperator.Contains, _
                        ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf wcontindex = 2 Then
                        wc.Add("qh.qhAddress", _
                        ClsConditionBuilder.ComparisionOperator.Contains, _
                        ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf wcontindex = 3 Then
                        wc.Add("qh.qhTaxNo", _
                        ClsConditionBuilder.ComparisionOperator.Contains, _
                        ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    ElseIf wcontindex = 4 Then   'Description 
                        wc.Add("qh.qhDescription", _
                        ClsConditionBuilder.ComparisionOperator.Contains, _
                        ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    ElseIf wcontindex = 5 Then   'Document Footer
                        wc.Add("qh.qhDescriptionThankyou", _
                        ClsConditionBuilder.ComparisionOperator.Contains, _
                        ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End If
                End If


                ' The presence of a value in cboSearchValue decides whether a filter is added,
                ' while cboSearchCombo decides the column. For example, combo value 3 with a
                ' selected value of 7 adds an equality test qh.empID = 7.
                If Not IsNothing(cboSearchValue.SelectedValue) Then
                    wcomboindex = cboSearchCombo.SelectedValue

                    If wcomboindex = 1 Then 'Customer Name
                        wc.Add("qh.cusID", _
                        ClsConditionBuilder.ComparisionOperator.Equals, _
                        ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                    ElseIf wcomboindex = 2 Then 'Document Type
                        wc.Add("qh.qhType_usrcID", _
                        ClsConditionBuilder.ComparisionOperator.Equals, _
                        ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                    ElseIf wcomboindex = 3 Then 'Employee
                        wc.Add("qh.empID", _
                        ClsConditionBuilder.ComparisionOperator.Equals, _
                        ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                    End If


                End If
            End If


            ' ORDER BY is appended only after GetQuery has merged the conditions, so it always
            ' ends up after the WHERE part; the newest quotation ID comes first.
            wsql = wc.GetQuery

            wsql = wsql & "  ORDER BY qh.qhID DESC"

            wp_FillSearchData(wsql)
            ' Table styles are applied after the data is bound, because they format the columns
            ' that the fill has just produced.
            wp_AddTableStyles()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Builds the scope clause first and then places the SELECT in front of it, so the clause lands
    ''' after the joins. This query has no Team column and binds the grid directly, instead of going
    ''' through wp_FillSearchData and wp_AddTableStyles.
    ''' </summary>
    Private Sub wp_ShowAll()
        Dim wsql As String = ""
        Try
            Cursor = Cursors.WaitCursor
            Select Case CallingMenu
                Case CallingMenuList.MyQuotation
                    wsql = " WHERE qh.empID = " & gl_EmpID
                Case CallingMenuList.QuotationTracker
                    wsql = ""
            End Select

            wsql = " SELECT qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," & _
                    "Customer.cusName as [Customer]," & _
                    "qh.qhName, qh.qhNetAmount, emp.empName AS [Created By] " & _
                    "FROM ((QuotationHeader qh  LEFT JOIN Customer ON Customer.cusID=qh.cusID) " & _
                    " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
                    " LEFT JOIN Employee emp ON emp.empID=qh.empID " & wsql

            wsql = wsql & " ORDER BY qh.qhID DESC"
            grdQuotation.DataSource = clsDataStore.Access.FillStatement(wsql)
            ' Clears the default first-row selection so that no quotation appears chosen after the
            ' reload.
            grdQuotation.ClearSelection()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Passing True drops the search-box conditions but keeps the menu scope, so "All
            ' Quotations" means every quotation this view is allowed to show.
            wp_Search(True)
            lblTrialentry.Text = "All Quotations"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor = Cursors.WaitCursor
        Try
            ' The print button always requests the letterhead version (IsPlanePaper True).
            wp_GetReport(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the report viewer for the quotation held in wl_qhID. IsPlanePaper controls whether the
    ''' letterhead fields are filled or sent as empty strings, so the report can print with or
    ''' without the header text.
    ''' </summary>
    Private Sub wp_GetReport(ByVal IsPlanePaper As Boolean)
        Dim isCheckCpReportTitle As Boolean
        Cursor = Cursors.WaitCursor
        Dim ReportView As New frmReport
        Dim rTitleName, rTitleAddress, rTitleContact, rTitleTaxNo As String
        Try
            ' A wl_qhID of 0 is treated as no quotation selected. Exit Try jumps past End Try, so
            ' the cursor is still reset.
            If wl_qhID = 0 Then
                MsgBox("Please select the quotation to print.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            ReportView.Title = "Quotation"
            ' The report file depends on lg_Edition, and for edition values 3 and 4 also on
            ' lg_LicenseType: 3 picks the SQL variant and anything else picks the Access variant.
            ' Editions 7 and 5 have only a SQL variant, and any other edition leaves ReportName as
            ' frmReport set it.
            Select Case lg_Edition
                Case 3
                    If lg_LicenseType = 3 Then
                        ReportView.ReportName = "QT_Std_Quote_SQL.rpt"
                    Else
                        ReportView.ReportName = "QT_Std_Quote_Access.rpt"
                    End If
                Case 4
                    If lg_LicenseType = 3 Then
                        ReportView.ReportName = "QT_Pro_Quote_SQL.rpt"
                    Else
                        ReportView.ReportName = "QT_Pro_Quote_Access.rpt"
                    End If
                Case 7
                    ReportView.ReportName = "QT_Pre_Quote_SQL.rpt"
                Case 5
                    ReportView.ReportName = "QT_Ent_Quote_SQL.rpt"
            End Select

            If lg_Edition = 5 Then
                rTitleName = ""
                rTitleAddress = ""
                rTitleContact = ""
                rTitleTaxNo = ""
                ' For edition 5, a team value of 0 uses the same form-level pRt* header as the
                ' other editions. Any other team value reads the header from the team table
                ' through wp_Set_ReportTitle_Team.
                If cboTeam.SelectedValue = 0 Then
                    If IsPlanePaper Then
                        ReportView.pRtName = pRtName
                        ReportView.pRtAddress = pRtAddress
                        ReportView.pRtContact = pRtContact
                        ReportView.pRtTaxNo = pRtTaxNo
                    Else
                        ReportView.pRtName = ""
                        ReportView.pRtAddress = ""
                        ReportView.pRtContact = ""
                        ReportView.pRtTaxNo = ""
                    End If
                Else
                    ' The r* locals start empty, so if no team row matches they stay empty and the
                    ' report prints a blank header.
                    wp_Set_ReportTitle_Team(rTitleName, rTitleAddress, rTitleContact, rTitleTaxNo, isCheckCpReportTitle)
                    If IsPlanePaper Then
                        ReportView.pRtName = rTitleName
                        ReportView.pRtAddress = rTitleAddress
                        ReportView.pRtContact = rTitleContact
                        ReportView.pRtTaxNo = rTitleTaxNo
                    Else
                        ReportView.pRtName = ""
                        ReportView.pRtAddress = ""
                        ReportView.pRtContact = ""
                        ReportView.pRtTaxNo = ""
                    End If
                End If

            Else
                If IsPlanePaper Then
                    ReportView.pRtName = pRtName
                    ReportView.pRtAddress = pRtAddress
                    ReportView.pRtContact = pRtContact
                    ReportView.pRtTaxNo = pRtTaxNo
                Else
                    ReportView.pRtName = ""
                    ReportView.pRtAddress = ""
                    ReportView.pRtContact = ""
                    ReportView.pRtTaxNo = ""
                End If

            End If

            ' Restricts the report to the one quotation row. For example, wl_qhID 42 gives
            ' {QuotationHeader.qhID}=42.
            ReportView.SelectionFormula = "{QuotationHeader.qhID}=" & wl_qhID
            ReportView.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads every Team row into wodt_ReportTitle_Team. It must run before wp_Set_ReportTitle_Team,
    ''' which searches this table instead of querying the database.
    ''' </summary>
    Private Sub wp_Get_ReportTitle_Team()
        Cursor = Cursors.WaitCursor
        Try
            Dim wsql As String = ""
            wsql = "Select * FROM Team "

            wodt_ReportTitle_Team = clsDataStore.Access.FillStatement(wsql)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Copies the report header fields of the team identified by wl_teamID into the ByRef
    ''' arguments. Null columns become empty strings. If no row matches, the arguments keep whatever
    ''' the caller passed in and isCheckCpReportTitle is set to True.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_Team(ByRef rtName As String, ByRef rtAddress As String, ByRef rtContact As String, ByRef rtTaxNo As String, ByRef isCheckCpReportTitle As Boolean)
        Cursor = Cursors.WaitCursor
        Try
            Dim wretrow As DataRow
            Dim iPrimaryIndex As Long


            ' Rows.Find needs a primary key, so tID is set as the key on each call. This throws if
            ' tID holds duplicates or nulls, or if the table was never loaded; the Catch below
            ' turns any of these into a message box.
            wodt_ReportTitle_Team.PrimaryKey = New DataColumn() {wodt_ReportTitle_Team.Columns("tID")}
            wretrow = wodt_ReportTitle_Team.Rows.Find(wl_teamID)
            ' Find returns Nothing when no row has that key, and IndexOf(Nothing) returns -1. That
            ' is how the not-found case reaches the first branch.
            iPrimaryIndex = wodt_ReportTitle_Team.Rows.IndexOf(wretrow)
            If iPrimaryIndex = -1 Then
                isCheckCpReportTitle = True
            ElseIf wodt_ReportTitle_Team.Rows.Count > 0 Then
                If IsDBNull(wretrow("tReportName")) Then
                    rtName = ""
                Else
                    rtName = CStr(wretrow("tReportName"))
                End If

                If IsDBNull(wretrow("tReportAddress")) Then
                    rtAddress = ""
                Else
                    rtAddress = CStr(wretrow("tReportAddress"))
                End If

                If IsDBNull(wretrow("tReportContact")) Then
                    rtContact = ""
                Else
                    rtContact = CStr(wretrow("tReportContact"))
                End If

                If IsDBNull(wretrow("tReportTaxNo")) Then
                    rtTaxNo = ""
                Else
                    rtTaxNo = CStr(wretrow("tReportTaxNo"))
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads the header text from the settings row with sscID 11 into the form-level pRt* fields,
    ''' which wp_GetReport uses when no team header applies. Null values become empty strings.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_ControlPanel()
        Cursor = Cursors.WaitCursor
        Dim wdt As New DataTable
        Dim wsql As String
        Try
            wsql = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild WHERE sscID = " & 11

            wdt = clsDataStore.Access.FillStatement(wsql)

            ' Row 0 is read without a count check. If the query returns no row, the exception is
            ' caught, a message is shown, and the pRt* fields keep their previous values.
            If IsDBNull(wdt.Rows(0)("sscText1")) Then
                pRtName = ""
            Else
                pRtName = CStr(wdt.Rows(0)("sscText1"))
            End If

            If IsDBNull(wdt.Rows(0)("sscText2")) Then
                pRtAddress = ""
            Else
                pRtAddress = CStr(wdt.Rows(0)("sscText2"))
            End If

            If IsDBNull(wdt.Rows(0)("sscText3")) Then
                pRtContact = ""
            Else
                pRtContact = CStr(wdt.Rows(0)("sscText3"))
            End If

            If IsDBNull(wdt.Rows(0)("sscText4")) Then
                pRtTaxNo = ""
            Else
                pRtTaxNo = CStr(wdt.Rows(0)("sscText4"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Recreates wodt_Qproducts and wodt_Qtax from scratch, discarding any rows they held, and then
    ''' calls the fill methods. The column definitions must exist before wp_Fill_Quotproducts and
    ''' wp_Fill_QuotTax run, because those methods fill these tables.
    ''' </summary>
    Private Sub TableFormat()

        Try
            '--------------- Table for ARRAY (Step 01)------------------                                                        
            wodt_Qproducts = New DataTable

            ' A local key separate from the database qdID: with seed 1 and the default step of 1,
            ' new rows get 1, 2, 3 and so on. Being the primary key, it lets rows be found even
            ' before they have a qdID.
            wodt_Qproducts.Columns.Add.ColumnName = "quotProdStaticID"
            wodt_Qproducts.Columns("quotProdStaticID").DataType = GetType(Long)
            wodt_Qproducts.PrimaryKey = New DataColumn() {wodt_Qproducts.Columns("quotProdStaticID")}
            wodt_Qproducts.Columns("quotProdStaticID").AutoIncrement = True
            wodt_Qproducts.Columns("quotProdStaticID").AutoIncrementSeed = 1

            ' Numeric and text columns get defaults of 0 or "", so a new row never holds DBNull in
            ' these fields.
            wodt_Qproducts.Columns.Add.ColumnName = "qdID"
            wodt_Qproducts.Columns("qdID").DataType = GetType(Long)
            wodt_Qproducts.Columns("qdID").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "prodID"
            wodt_Qproducts.Columns("prodID").DataType = GetType(Long)
            wodt_Qproducts.Columns("prodID").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "prodName"
            wodt_Qproducts.Columns("prodName").DataType = GetType(String)
            wodt_Qproducts.Columns("prodName").DefaultValue = ""

            wodt_Qproducts.Columns.Add.ColumnName = "bndID"
            wodt_Qproducts.Columns("bndID").DataType = GetType(Long)
            wodt_Qproducts.Columns("bndID").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "bndName"
            wodt_Qproducts.Columns("bndName").DataType = GetType(String)
            wodt_Qproducts.Columns("bndName").DefaultValue = ""

            wodt_Qproducts.Columns.Add.ColumnName = "qdModel"
            wodt_Qproducts.Columns("qdModel").DataType = GetType(String)
            wodt_Qproducts.Columns("qdModel").DefaultValue = ""

            wodt_Qproducts.Columns.Add.ColumnName = "qdQty"
            wodt_Qproducts.Columns("qdQty").DataType = GetType(Double)
            wodt_Qproducts.Columns("qdQty").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "qdUnit"
            wodt_Qproducts.Columns("qdUnit").DataType = GetType(String)
            wodt_Qproducts.Columns("qdUnit").DefaultValue = ""

            wodt_Qproducts.Columns.Add.ColumnName = "qdRate"
            wodt_Qproducts.Columns("qdRate").DataType = GetType(Double)
            wodt_Qproducts.Columns("qdRate").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "qdDiscountPercentage"
            wodt_Qproducts.Columns("qdDiscountPercentage").DataType = GetType(Double)
            wodt_Qproducts.Columns("qdDiscountPercentage").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "qdDiscountAmount"
            wodt_Qproducts.Columns("qdDiscountAmount").DataType = GetType(Double)
            wodt_Qproducts.Columns("qdDiscountAmount").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "qdAmount"
            wodt_Qproducts.Columns("qdAmount").DataType = GetType(Double)
            wodt_Qproducts.Columns("qdAmount").DefaultValue = 0

            wodt_Qproducts.Columns.Add.ColumnName = "qdDescription"
            wodt_Qproducts.Columns("qdDescription").DataType = GetType(String)
            wodt_Qproducts.Columns("qdDescription").DefaultValue = ""

            ' IsDeleted and IsDirty start False on each row and act as per-row flags stored inside
            ' the table itself.
            wodt_Qproducts.Columns.Add.ColumnName = "IsDeleted"
            wodt_Qproducts.Columns("IsDeleted").DataType = GetType(Boolean)
            wodt_Qproducts.Columns("IsDeleted").DefaultValue = False

            wodt_Qproducts.Columns.Add.ColumnName = "IsDirty"
            wodt_Qproducts.Columns("IsDirty").DataType = GetType(Boolean)
            wodt_Qproducts.Columns("IsDirty").DefaultValue = False

            wp_Fill_Quotproducts()

            wodt_Qtax = New DataTable

            ' Mirrors the product table's design: an auto-increment local key starting at 1 serves
            ' as the primary key, separate from the stored qtaxID.
            wodt_Qtax.Columns.Add.ColumnName = "qtStaticID"
            wodt_Qtax.Columns("qtStaticID").DataType = GetType(Long)
            wodt_Qtax.PrimaryKey = New DataColumn() {wodt_Qtax.Columns("qtStaticID")}
            wodt_Qtax.Columns("qtStaticID").AutoIncrement = True
            wodt_Qtax.Columns("qtStaticID").AutoIncrementSeed = 1

            wodt_Qtax.Columns.Add.ColumnName = "qtaxID"
            wodt_Qtax.Columns("qtaxID").DataType = GetType(Long)
            wodt_Qtax.Columns("qtaxID").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "qhID"
            wodt_Qtax.Columns("qhID").DataType = GetType(Long)
            wodt_Qtax.Columns("qhID").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "TaxID"
            wodt_Qtax.Columns("TaxID").DataType = GetType(Long)
            wodt_Qtax.Columns("TaxID").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "taxName"
            wodt_Qtax.Columns("taxName").DataType = GetType(String)
            wodt_Qtax.Columns("taxName").DefaultValue = ""

            wodt_Qtax.Columns.Add.ColumnName = "qtaxTaxableItem"
            wodt_Qtax.Columns("qtaxTaxableItem").DataType = GetType(String)
            wodt_Qtax.Columns("qtaxTaxableItem").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "qtaxTaxableAmount"
            wodt_Qtax.Columns("qtaxTaxableAmount").DataType = GetType(Double)
            wodt_Qtax.Columns("qtaxTaxableAmount").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "qtaxPercentage"
            wodt_Qtax.Columns("qtaxPercentage").DataType = GetType(Double)
            wodt_Qtax.Columns("qtaxPercentage").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "qtaxAmount"
            wodt_Qtax.Columns("qtaxAmount").DataType = GetType(Double)
            wodt_Qtax.Columns("qtaxAmount").DefaultValue = 0

            wodt_Qtax.Columns.Add.ColumnName = "IsDeleted"
            wodt_Qtax.Columns("IsDeleted").DataType = GetType(Boolean)
            wodt_Qtax.Columns("IsDeleted").DefaultValue = False

            wodt_Qtax.Columns.Add.ColumnName = "IsDirty"
            wodt_Qtax.Columns("IsDirty").DataType = GetType(Boolean)
            wodt_Qtax.Columns("IsDirty").DefaultValue = False

            ' Runs only if every column above was created without error. An exception earlier in
            ' the method skips this fill as well as the tax table setup.
            wp_Fill_QuotTax()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try

    End Sub

End Class
