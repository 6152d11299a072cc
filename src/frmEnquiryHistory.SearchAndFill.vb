' Builds SQL over the Enquiry table for the enquiry history form and binds the results to
' grdEnquiry. wp_Fill loads the newest 100 enquiries, and wp_Search applies the same CallingFrm,
' wl_Title_empID and wl_Title_TeamID scope, then adds the user's text and combo filters through a
' ClsConditionBuilder before handing the statement to wp_FillSearchData. The ID column of the
' table that wp_FillSearch_Text builds for cboSearchText is the value wp_Search branches on to
' pick a column. The report header fields pRt* are loaded from one SystemSettingsChild row, and
' wl_QhID is set by a quotation grid click and read by the view button.
Imports DataTables = System.Data

Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region
#Region "Form Components"

    ''' <summary>
    ''' Resets the form through wp_Clear and then removes any grid highlight, so no enquiry row
    ''' still looks selected after the reset.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Runs a filtered search: showAll is False, so the text and combo filters are applied on top
    ''' of the scope clauses.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            wp_Clear()

            wp_Search(False)


            ' wp_Search catches its own errors and returns normally after a validation exit, so
            ' this label is set on those paths as well.
            lblLeadTotal.Text = "Filtered Leads"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Builds the scoped base query, optionally adds user filters through the condition builder,
    ''' appends the ordering and passes the text to wp_FillSearchData; when showAll is True, only
    ''' the scope clauses restrict the rows.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        Dim sqlStmt As String = ""
        Dim conditionBuilder As New ClsConditionBuilder


        Try
            Me.Cursor = Cursors.WaitCursor

            ' Both branches return the same twelve columns in the same order; without a Team join,
            ' the other edition fills that position with an empty literal aliased Team, so the
            ' grid gets the same column layout either way.
            If lg_Edition = 5 Then
                sqlStmt = "SELECT enqID,enqDate," _
                        & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                        & "CusID,enqName,enqContactPerson,enqAmount,Team.tName, Employee.empName, enqAddress, enqmoblie, enqemail " _
                        & " FROM (Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " _
                        & " LEFT JOIN Team ON Team.tID=Enquiry.tID"
            Else
                sqlStmt = "SELECT enqID,enqDate," _
                        & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                        & " CusID,enqName,enqContactPerson,enqAmount, " _
                        & "'' AS Team, Employee.empName,enqAddress,enqmoblie,enqemail " _
                        & " FROM Enquiry " _
                        & "LEFT JOIN Employee ON Employee.empID = Enquiry.empID "
            End If

            ' Each scope case below opens a WHERE clause; only the "Organization" case with both
            ' title IDs at -1 leaves the query without one.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' "My" always filters by employee and adds the team unless wl_Title_TeamID
                        ' is -1; for example, empID 12 and TeamID 3 give " WHERE Enquiry.empID =12
                        ' AND Enquiry.tID =3".
                        sqlStmt = sqlStmt & " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            sqlStmt = sqlStmt & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' An employee ID of 0 means the team alone is used; any other value
                        ' narrows the team to that employee.
                        If wl_Title_empID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            sqlStmt = sqlStmt _
                                       & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            sqlStmt = sqlStmt _
                                        & " AND Enquiry.empID=" & wl_Title_empID
                        End If


                    Case "Adhoc"
                        ' Only a nonzero employee with team 0 filters by employee alone, and only
                        ' a nonzero team with employee 0 filters by team alone; every other pair,
                        ' both zero included, falls to the Else and filters on both.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID

                        Else
                            sqlStmt = sqlStmt _
                                        & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            sqlStmt = sqlStmt _
                                        & " AND Enquiry.empID=" & wl_Title_empID
                        End If


                    Case "Organization"  'ALL
                        ' Both IDs at -1 leave the statement unchanged, so every enquiry is
                        ' returned; otherwise the same team, or team and employee, rule as "Team"
                        ' applies.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            sqlStmt = sqlStmt
                        Else
                            If wl_Title_empID = 0 Then
                                sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID

                            Else
                                sqlStmt = sqlStmt _
                                           & " WHERE Enquiry.tID =" & wl_Title_TeamID
                                sqlStmt = sqlStmt _
                                            & " AND Enquiry.empID=" & wl_Title_empID
                            End If
                        End If
                End Select
            Else
                ' In this edition an employee ID of 0 or below leaves all employees in, whereas
                ' wp_Fill only skips the filter when the value is -1.
                If wl_Title_empID > 0 Then
                    sqlStmt = sqlStmt & " WHERE Enquiry.Empid = " & wl_Title_empID
                End If
            End If

            ' The scope query becomes the builder's base, and the filters added below are combined
            ' with it when GetQuery is called.
            conditionBuilder.BaseQuery = sqlStmt

            ' Show All passes True, which skips every user filter, so the result is the whole
            ' scoped list with no TOP limit.
            If showAll = False Then
                If txtSName.Text <> "" Then
                    ' A rejected name sets an error icon and leaves without running any query;
                    ' because Exit Sub sits inside Try, the Finally block still restores the
                    ' cursor.
                    If BasCommon.HasSpecialChr(txtSName.Text) Then
                        ErrEnquiry.SetError(txtSName, "A search string cannot contain any of the following characters:" _
                                     & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        ' Setting an empty message removes the error icon left by an earlier
                        ' rejected search.
                        ErrEnquiry.SetError(txtSName, "")
                        ' Single quotes are doubled so the value stays one SQL string literal; for
                        ' example, O'Neil is passed as O''Neil.
                        conditionBuilder.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
                    End If
                Else
                    ErrEnquiry.SetError(txtSName, "")
                End If

                ' idVal is declared As Object, so the comparisons with integer literals below are
                ' resolved at run time.
                Dim idVal As Object
                If txtSearchValue.Text <> "" Then
                    If BasCommon.HasSpecialChr(txtSearchValue.Text) Then
                        ErrEnquiry.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" _
                                            & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        ErrEnquiry.SetError(txtSearchValue, "")

                        ' These IDs match the rows built in wp_FillSearch_Text, from 1 Contact
                        ' Person to 8 Notes, which searches enqRemarks; the "(none)" row has ID 0
                        ' and matches no branch, so the search text is then ignored.
                        idVal = cboSearchText.SelectedValue

                        If idVal = 1 Then
                            conditionBuilder.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 2 Then
                            conditionBuilder.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 3 Then
                            conditionBuilder.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 4 Then
                            conditionBuilder.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 5 Then
                            conditionBuilder.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 6 Then
                            conditionBuilder.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 7 Then
                            conditionBuilder.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf idVal = 8 Then
                            conditionBuilder.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        End If
                    End If
                End If

                ' A column filter is added only when a value is picked in cboSearchValue;
                ' cboSearchCombo's selected ID chooses the column, and the match is numeric
                ' equality, so picking ID 8 with value 3 filters on Enquiry.enqStatus_syscID equal
                ' to 3.
                If Not IsNothing(cboSearchValue.SelectedValue) Then
                    idVal = cboSearchCombo.SelectedValue  ' this is where we get the id of the dynamic combo box from the combo box data source value member

                    If idVal = 1 Then 'Customer
                        conditionBuilder.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 2 Then
                        conditionBuilder.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 3 Then
                        conditionBuilder.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 4 Then
                        conditionBuilder.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 5 Then
                        conditionBuilder.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 6 Then
                        conditionBuilder.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 7 Then
                        conditionBuilder.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf idVal = 8 Then
                        conditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    End If
                End If

            End If

            ' The builder's combined text replaces sqlStmt, so the ordering must be appended
            ' afterwards to stay at the end of the statement.
            sqlStmt = conditionBuilder.GetQuery()

            ' Descending enqID puts the newest enquiries first, the same order wp_Fill uses.
            sqlStmt = sqlStmt & "  ORDER BY Enquiry.enqID DESC"

            'Fill the grid with the list of leads matching the search criteria
            wp_FillSearchData(sqlStmt)

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' The Finally block restores the cursor on every path, including the early validation
            ' exits and caught errors.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Builds one statement per CallingFrm, scoped by ObjectForm.gl_EmpID instead of the wl_Title
    ''' values, and binds it straight to the grid; the column lists differ per case, and "My" has no
    ''' employee name.
    ''' </summary>
    Private Sub wp_ShowAll()
        Dim sqlStmt As String = ""
        Try

            Me.Cursor = Cursors.WaitCursor
            ' Only "My", "Organization" and "Team" build a statement here; any other CallingFrm
            ' leaves sqlStmt as it was initialised.
            Select Case CallingFrm
                Case "My"
                    sqlStmt = "SELECT enqID,enqDate," _
                           & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                           & "CusID,enqName,enqContactPerson,enqAmount, enqAddress,enqmoblie,enqemail " _
                           & " FROM Enquiry " _
                           & " WHERE empID =" & ObjectForm.gl_EmpID _
                           & " ORDER BY enqID desc"
                Case "Organization"
                    sqlStmt = "SELECT enqID,enqDate," _
                         & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                         & "CusID,enqName,enqContactPerson,enqAmount,Employee.empName, enqAddress,enqmoblie,enqemail " _
                         & " FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID " _
                         & " ORDER BY enqID desc"
                Case "Team"
                    ' "Team" reaches the team through TeamEmployee and keeps enquiries whose
                    ' employee belongs to a team whose own empID equals gl_EmpID.
                    sqlStmt = "SELECT enqID,enqDate," _
                        & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime," _
                        & "CusID,enqName,enqContactPerson,enqAmount, " _
                        & "Employee.empName,enqAddress,enqmoblie,enqemail " _
                        & " FROM ((Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " _
                        & " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " _
                        & " LEFT JOIN Team ON Team.tID = TeamEmployee.tID " _
                        & " WHERE Team.empID = " & ObjectForm.gl_EmpID _
                        & " ORDER BY EnqID DESC "
            End Select

            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(sqlStmt)

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the form and then searches with showAll True, so the result is the scoped list with
    ''' the user filters ignored.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Clear()
            wp_Search(True)

            lblLeadTotal.Text = "All Leads"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "FTP Controls"

    Private Sub btnViewFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Try

            ' This only checks that the FTP grid has rows, not which row is selected;
            ' wp_ViewFTP_File is called whenever at least one row exists.
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "Current Quotation Controls"

    Private Sub btnViewQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewQuotation.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' wl_QhID is set by grdQuotation_CellClick, so a quotation row must be clicked before
            ' a positive ID is available.
            If wl_QhID > 0 Then
                wp_GetReport_Quotation_View()
            Else
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' The cursor is restored before Exit Sub because this handler has no Finally block
                ' and the reset after the Try would be skipped.
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub grdQuotation_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick

        Try
            If grdQuotation.RowCount > 0 Then
                ' Column 0 of the clicked row holds the quotation ID; CLng converts the cell
                ' value, and the catch reports a value that cannot be converted.
                wl_QhID = CLng(grdQuotation.Item(0, grdQuotation.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#End Region

#Region "Load ComboBoxes and Grids"

    ''' <summary>
    ''' Loads the newest 100 enquiries under the same edition and CallingFrm scope as wp_Search,
    ''' with no user filters, then binds them to the grid and applies the table styles.
    ''' </summary>
    Private Sub wp_Fill()
        Dim sqlStmt As String = ""

        Try
            ' Concatenation produces "SELECT Top 100", and each branch below continues it with a
            ' column list that starts with a space.
            sqlStmt = "SELECT Top " & 100

            If lg_Edition = 5 Then
                sqlStmt = sqlStmt & " enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                        & " CusID,enqName,enqContactPerson,enqAmount, Team.tName, Employee.empName,enqAddress,enqmoblie,enqemail " _
                        & " FROM (Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " _
                        & " LEFT JOIN Team ON Team.tID=Enquiry.tID"
            Else
                sqlStmt = sqlStmt & "  enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " _
                                  & " CusID,enqName,enqContactPerson,enqAmount, " _
                                  & "'' AS Team, Employee.empName,enqAddress,enqmoblie,enqemail " _
                                  & " FROM Enquiry " _
                                  & "LEFT JOIN Employee ON Employee.empID = Enquiry.empID "
            End If

            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        sqlStmt = sqlStmt & " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            sqlStmt = sqlStmt & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            sqlStmt = sqlStmt _
                                       & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            sqlStmt = sqlStmt _
                                        & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            sqlStmt = sqlStmt _
                                        & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            sqlStmt = sqlStmt _
                                        & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization" 'ALL
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            sqlStmt = sqlStmt
                        Else
                            If wl_Title_empID = 0 Then
                                sqlStmt = sqlStmt & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            Else
                                sqlStmt = sqlStmt _
                                           & " WHERE Enquiry.tID =" & wl_Title_TeamID
                                sqlStmt = sqlStmt _
                                            & " AND Enquiry.empID=" & wl_Title_empID
                            End If
                        End If
                End Select
            Else
                ' The scope here skips the employee filter only for -1, so an employee ID of 0
                ' still adds "WHERE Enquiry.empID=0".
                If wl_Title_empID <> -1 Then
                    sqlStmt = sqlStmt & " WHERE Enquiry.empID=" & wl_Title_empID & " "
                End If
            End If

            sqlStmt = sqlStmt & " ORDER BY EnqID DESC"

            ' The table styles are applied after the data source is set, because they work on the
            ' bound columns.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(sqlStmt)
            wp_AddTableStyles()
            lblLeadTotal.Text = "Last " & 100 & " Leads"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#End Region

#Region "App - Load SystemSettings as per selected Company"

    ''' <summary>
    ''' Reads the first SystemSettingsChild row keyed by lg_SystemSettingChildID.RptHeader into
    ''' pRtName, pRtAddress, pRtContact and pRtTaxNo, mapping DBNull to an empty string; if no row
    ''' comes back, Rows(0) throws, the message is shown, and the pRt fields keep their previous
    ''' values.
    ''' </summary>
    Private Sub wp_SetReportTitle()
        Me.Cursor = Cursors.WaitCursor

        Dim tblReportHeader As New DataTables.DataTable
        Dim sqlStmt As String

        Try

            ' set string to get the company information based on the company id
            sqlStmt = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild " _
            & "WHERE sscID = " & lg_SystemSettingChildID.RptHeader

            ' get the table of data from the SystemSettingsChild table 
            tblReportHeader = clsDataStore.Access.FillStatement(sqlStmt)
            ' Check whether have company name or not
            If IsDBNull(tblReportHeader.Rows(0).Item("sscText1")) Then
                pRtName = ""
            Else
                pRtName = tblReportHeader.Rows(0).Item("sscText1")
            End If

            If IsDBNull(tblReportHeader.Rows(0).Item("sscText2")) Then
                pRtAddress = ""
            Else
                pRtAddress = tblReportHeader.Rows(0).Item("sscText2")
            End If

            ' set Contact No
            If IsDBNull(tblReportHeader.Rows(0).Item("sscText3")) Then
                pRtContact = ""
            Else
                pRtContact = tblReportHeader.Rows(0).Item("sscText3")
            End If

            ' set Tax No
            If IsDBNull(tblReportHeader.Rows(0).Item("sscText4")) Then
                pRtTaxNo = ""
            Else
                pRtTaxNo = tblReportHeader.Rows(0).Item("sscText4")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' The cursor is reset after the Try block, so it is restored whether or not the header row
        ' was read.
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Load search by options - based on verticals"

    ''' <summary>
    ''' Builds an in-memory list of text search columns for cboSearchText; the ID values must stay
    ''' in step with the idVal branches in wp_Search.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor

        Dim rowData As DataRow
        Dim tblDynamicSearchText As New DataTables.DataTable

        Try

            ' Columns added without a type default to String, so the IDs are stored as text such
            ' as "1", and the comparisons in wp_Search convert them at run time.
            tblDynamicSearchText.Columns.Add().ColumnName = "ID"
            tblDynamicSearchText.Columns.Add().ColumnName = "SearchByText"

            rowData = tblDynamicSearchText.NewRow()
            ' Row 0 is the "(none)" choice, which no search branch matches.
            rowData.Item("ID") = 0
            rowData.Item("SearchByText") = "(none)"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            'Fill the datatable 
            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 1
            rowData.Item("SearchByText") = "Contact Person"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 2
            rowData.Item("SearchByText") = "Address"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 3
            rowData.Item("SearchByText") = "Telephone"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 4
            rowData.Item("SearchByText") = "Mobile"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 5
            rowData.Item("SearchByText") = "Email"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 6
            rowData.Item("SearchByText") = "Website"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 7
            rowData.Item("SearchByText") = "Reffered By"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            rowData = tblDynamicSearchText.NewRow()
            rowData.Item("ID") = 8
            rowData.Item("SearchByText") = "Notes"
            tblDynamicSearchText.Rows.Add(rowData)
            rowData = Nothing

            ' Sort Table
            tblDynamicSearchText.DefaultView.Sort = "SearchByText ASC"
            ' ToTable copies the rows in the view's sort order, so the list shows alphabetically
            ' while each row keeps its fixed ID.
            tblDynamicSearchText = tblDynamicSearchText.DefaultView.ToTable()

            ' Fill Combobox
            cboSearchText.DataSource = tblDynamicSearchText
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' An index of -1 leaves nothing selected at first, so SelectedValue stays empty until
            ' the user picks a column.
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
