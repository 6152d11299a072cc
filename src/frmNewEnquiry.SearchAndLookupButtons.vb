' Handles the enquiry form's search and show-all buttons, the buttons that add or refresh lookup
' values, and the product detail buttons. A search builds an SQL SELECT over Enquiry joined to
' Employee, and also to Team in the PM edition. It hands that text to ClsConditionBuilder as the
' base query, adds scope conditions from CallingFrm, wl_Title_empID and wl_Title_TeamID, and then
' adds the optional user filters. It appends a descending enqID order and passes the result to
' wp_FillSearchData and then wp_AddTableStyles. The add-value buttons open or reuse the single
' frmParameter held in ObjectForm.ObjFrmParameter, preset to the matching parameter type, and the
' refresh buttons reload a combo by number through wp_RefreshComboBox.
Partial Public Class frmNewEnquiry
    Inherits Form
    Implements ITransaction

#Region "Variables and Const"

    'Variables and Const For Executive Information Tab

    'variables for searching


#End Region

#Region "Events for Product Details Tab"
    ''' <summary>
    ''' Adding a product row is left entirely to wp_AddProductDetail; any exception it raises is
    ''' shown in a critical message box instead of escaping the click event.
    ''' </summary>
    Private Sub btnProdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdAdd.Click
        Try
            Call wp_AddProductDetail()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Editing is delegated to wp_EditProductDetail with the same message-box handling, so the form
    ''' stays open when the edit fails.
    ''' </summary>
    Private Sub btnProdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdEdit.Click
        Try
            Call wp_EditProductDetail()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion goes through wp_DeleteProductDetail; like add and edit, an error ends in a message
    ''' box and leaves the form usable.
    ''' </summary>
    Private Sub btnProdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdDelete.Click
        Try
            Call wp_DeleteProductDetail()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Procedures&Functions for Search Data "

    ''' <summary>
    ''' Builds and runs the enquiry grid query. With showAll False, the name, free-text and lookup
    ''' filters are applied on top of the scope conditions. With showAll True, only the scope
    ''' conditions from CallingFrm and the title IDs apply. Invalid filter text stops the search
    ''' before any query runs, leaving the grid unchanged and showing the error beside the offending
    ''' box.
    ''' </summary>
    Private Sub wp_Search(Optional showAll As Boolean = False)
        ' The wait cursor is set first; every exit below, including the early exits on invalid
        ' text, passes through the inner Finally or the last line, and both restore the arrow.
        Me.Cursor = Cursors.WaitCursor

        Dim lsb_NewEnqSearchQuery As String
        Try
            ' Conditions are added one at a time through Add, and GetQuery later merges them with
            ' BaseQuery, so everything must be added before GetQuery is read.
            Dim ConditionBuilder As New ClsConditionBuilder
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Both branches return the same column list in the same order. The PM edition
                ' fills tName from Team, and the other edition returns an empty literal under the
                ' same alias. The LEFT JOINs keep enquiries that have no matching employee or
                ' team, with null names.
                If (lg_Edition = eEdition.PM) Then
                    ' ClsFieldParser.FormatTimeField supplies the select-list expression for
                    ' enqTime in hh:mm form with ':' as separator; it sits between enqDate and
                    ' cusID, with the commas supplied by the surrounding text.
                    lsb_NewEnqSearchQuery = " SELECT Enquiry.enqID, Enquiry.enqDate," &
                                    ClsFieldParser.FormatTimeField(
                                                "enqTime", ClsFieldParser.TimeFormat.hhmm, ":"
                                                ) &
                                    ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " &
                                    " Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName " &
                                    " FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID "
                Else
                    lsb_NewEnqSearchQuery = " SELECT Enquiry.enqID, Enquiry.enqDate," &
                                    ClsFieldParser.FormatTimeField(
                                                "enqTime", ClsFieldParser.TimeFormat.hhmm, ":"
                                                ) &
                                    ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " &
                                    " Enquiry.enqMoblie, Enquiry.enqEmail, '' AS tName, Employee.empName " &
                                    " FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID "
                End If

                With ConditionBuilder
                    .BaseQuery = lsb_NewEnqSearchQuery
                    If (lg_Edition = eEdition.PM) Then
                        ' Scope conditions depend on which view opened the form; a CallingFrm
                        ' value not listed here adds no scope condition, so every enquiry passing
                        ' the user filters is returned.
                        Select Case CallingFrm
                            ' My view is always limited to wl_Title_empID, and a team condition is
                            ' added only when wl_Title_TeamID is not -1. For example, empID 12
                            ' with TeamID -1 yields just Enquiry.empid = 12.
                            Case "My"
                                .Add("Enquiry.empid",
                                    ClsConditionBuilder.ComparisionOperator.Equals,
                                    ClsConditionBuilder.DataType.NumericType,
                                    wl_Title_empID
                               )
                                If wl_Title_TeamID <> -1 Then
                                    .Add("Enquiry.tid",
                                               ClsConditionBuilder.ComparisionOperator.Equals,
                                               ClsConditionBuilder.DataType.NumericType,
                                               wl_Title_TeamID
                                       )
                                End If

                            ' Coordinator applies exactly the same employee and optional team
                            ' conditions as My.
                            Case "Coordinator"
                                .Add("Enquiry.empid",
                                    ClsConditionBuilder.ComparisionOperator.Equals,
                                    ClsConditionBuilder.DataType.NumericType,
                                    wl_Title_empID
                               )
                                If wl_Title_TeamID <> -1 Then
                                    .Add("Enquiry.tid",
                                               ClsConditionBuilder.ComparisionOperator.Equals,
                                               ClsConditionBuilder.DataType.NumericType,
                                               wl_Title_TeamID
                                       )
                                End If

                            Case "Team"
                                ' An employee ID of 0 means only a team was picked, so the team
                                ' alone filters. Any other ID narrows to that employee within the
                                ' team: TeamID 3 and empID 12 give tid = 3 and empid = 12.
                                If wl_Title_empID = 0 Then 'only team selected
                                    .Add("Enquiry.tid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_TeamID
                                   )

                                Else
                                    .Add("Enquiry.tid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_TeamID
                                   )

                                    .Add("Enquiry.empid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_empID
                                    )

                                End If

                            Case "Organization"

                                ' Both IDs at -1 means the whole organization, so no scope is
                                ' added. Employee 0 filters by team only, and anything else adds
                                ' both conditions. Traced: TeamID -1 with empID 12 reaches the
                                ' Else and adds tid = -1 together with empid = 12.
                                If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                                    'No need to add conditions to search all records


                                ElseIf wl_Title_empID = 0 Then 'only team selected
                                    .Add("Enquiry.tid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_TeamID
                                   )

                                Else
                                    .Add("Enquiry.tid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_TeamID
                                   )

                                    .Add("Enquiry.empid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_empID
                                    )

                                End If

                        End Select
                    Else
                        ' Outside the PM edition no team condition is ever added. My limits to the
                        ' employee. Organization limits only when a positive employee ID is
                        ' chosen, so 0 or -1 shows every enquiry. Other CallingFrm values add
                        ' nothing.
                        If (CallingFrm = "My") Then
                            .Add("Enquiry.empid",
                                ClsConditionBuilder.ComparisionOperator.Equals,
                                ClsConditionBuilder.DataType.NumericType,
                                wl_Title_empID
                           )
                        Else
                            If (CallingFrm = "Organization") Then
                                If wl_Title_empID > 0 Then
                                    .Add("Enquiry.empid",
                                        ClsConditionBuilder.ComparisionOperator.Equals,
                                        ClsConditionBuilder.DataType.NumericType,
                                        wl_Title_empID
                                   )
                                End If
                            End If
                        End If

                    End If
                    ' Everything inside this block is user-entered filtering, skipped entirely for
                    ' Show All, which is also why Show All never raises these validation errors.
                    If Not showAll Then


                        ' The name filter is a Contains match on enqName. The error provider is
                        ' cleared when the text is accepted or empty, so a warning from an earlier
                        ' attempt does not linger.
                        If txtSName.Text <> "" Then
                            If HasSpecialChr(txtSName.Text) Then
                                ErrNewEnquiry.SetError(txtSName, "Search Criteria does not allow following characters:" & vbNewLine & "',*,[,]")
                                ' Exit Try leaves the inner Try, so GetQuery and the fill are
                                ' skipped. Finally restores the cursor, and the grid keeps the
                                ' rows from the previous search.
                                Exit Try
                            End If
                            ErrNewEnquiry.SetError(txtSName, "")
                            ' Single quotes are doubled before the text goes into the condition,
                            ' following the SQL literal convention; for example a'b becomes a''b.
                            .Add("Enquiry.enqName",
                                ClsConditionBuilder.ComparisionOperator.Contains,
                                ClsConditionBuilder.DataType.StringType,
                                txtSName.Text.Replace("'", "''")
                            )
                        Else
                            ErrNewEnquiry.SetError(txtSName, "")
                        End If

                        ' The free-text box searches one column, chosen through cboSearchText,
                        ' with a Contains comparison.
                        If txtSearchValue.Text <> "" Then
                            If HasSpecialChr(txtSearchValue.Text) Then
                                ErrNewEnquiry.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                                ' Exit Sub leaves from inside the inner Try, so Finally still runs
                                ' and restores the cursor; as with the name check, no query runs
                                ' and the grid is unchanged.
                                Exit Sub
                            End If
                            ErrNewEnquiry.SetError(txtSearchValue, "")
                            ' SelectedValue 1 to 9 selects the column to search. Any value outside
                            ' that range adds no condition, so the typed text is then silently
                            ' ignored.
                            Select Case cboSearchText.SelectedValue
                                Case 1
                                    .Add("Enquiry.enqContactPerson",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 2
                                    .Add("Enquiry.enqAddress",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 3
                                    .Add("Enquiry.enqTelephone",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 4
                                    .Add("Enquiry.enqMoblie",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 5
                                    .Add("Enquiry.enqEmail",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 6
                                    .Add("Enquiry.enqWebsite",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 7
                                    .Add("Enquiry.enqRefferredBy",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 8
                                    .Add("Enquiry.enqRemarks",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                                Case 9
                                    .Add("Enquiry.enqAttendedBy",
                                         ClsConditionBuilder.ComparisionOperator.Contains,
                                         ClsConditionBuilder.DataType.StringType,
                                         txtSearchValue.Text.Replace("'", "''")
                                    )
                            End Select
                        End If

                        ' The lookup filter applies only when a value is chosen in cboSearchValue.
                        ' cboSearchCombo decides which ID column is compared for numeric equality.
                        ' The value is passed unquoted and undoubled because it is an ID, not free
                        ' text.
                        If Not IsNothing(cboSearchValue.SelectedValue) Then
                            Select Case cboSearchCombo.SelectedValue
                                Case 1
                                    .Add("Enquiry.cusID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 2
                                    .Add("Enquiry.enqCustType_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 3
                                    .Add("Enquiry.enqRegion_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 4
                                    .Add("Enquiry.enqType_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 5
                                    .Add("Enquiry.enqSource_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 6
                                    .Add("Enquiry.enqPriority_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 7
                                    .Add("Enquiry.enqStage_usrcID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 8
                                    .Add("Enquiry.empID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                                Case 9
                                    .Add("Enquiry.enqStatus_syscID",
                                         ClsConditionBuilder.ComparisionOperator.Equals,
                                         ClsConditionBuilder.DataType.NumericType,
                                         cboSearchValue.SelectedValue
                                    )
                            End Select
                        End If
                    End If

                    ' From here on the builder is finished; GetQuery returns the base query with
                    ' all the collected conditions.
                    lsb_NewEnqSearchQuery = .GetQuery
                End With

                ' The ORDER BY clause is appended after GetQuery because it has to follow any
                ' WHERE clause the builder produced. Descending enqID puts the highest IDs first.
                lsb_NewEnqSearchQuery = lsb_NewEnqSearchQuery & "  ORDER BY Enquiry.enqID Desc"

                ' wp_FillSearchData runs the final text. wp_AddTableStyles is reached only if that
                ' call returns without an exception, because a failure jumps straight to the
                ' Catch.
                Call wp_FillSearchData(lsb_NewEnqSearchQuery)

                Call wp_AddTableStyles()
                Me.Cursor = Cursors.Arrow
            Catch Ex As Exception
                ' This catch reports any failure while building or running the query. The outer
                ' catch only sees failures before the inner Try, such as creating
                ' ClsConditionBuilder.
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Finally
                Me.Cursor = Cursors.Arrow
            End Try

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Covers the path through the outer catch, which has no Finally of its own.
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The Search button runs wp_Search with filters applied. The catch is empty because wp_Search
    ''' reports its own errors, so the label changes to Filtered Leads even when validation stopped
    ''' the search.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Search()
            lblEnqTotal.Visible = True
            lblEnqTotal.Text = "Filtered Leads"
            lblEnqTotal.ForeColor = Color.Black
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads every enquiry in scope without user filters, using its own query. It has no Team join
    ''' or tName column in either edition, binds the table directly instead of calling
    ''' wp_FillSearchData, and does not call wp_AddTableStyles. The Show All button uses
    ''' wp_Search(True) instead.
    ''' </summary>
    Private Sub wp_ShowAll()
        Dim ConditionBuilder As New ClsConditionBuilder

        Dim lsb_NewEnqSearchQuery As String
        Try
            Me.Cursor = Cursors.WaitCursor


            lsb_NewEnqSearchQuery = " SELECT Enquiry.enqID, Enquiry.enqDate," &
                                     ClsFieldParser.FormatTimeField(
                                                "enqTime", ClsFieldParser.TimeFormat.hhmm, ":"
                                                ) &
                                   ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress, " &
                                   " Enquiry.enqMoblie, Enquiry.enqEmail, Employee.empName " &
                                   " FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID"

            With ConditionBuilder
                .BaseQuery = lsb_NewEnqSearchQuery
                ' Scope rules differ from wp_Search. In the PM edition, My and Coordinator filter
                ' by employee without any team condition, Team follows the same 0 rule, and
                ' Organization has no branch, so it returns everything. Outside PM, every view
                ' except Organization is limited to wl_Title_empID.
                If lg_Edition = eEdition.PM Then
                    Select Case CallingFrm
                        Case "My"
                            .Add("Enquiry.empid",
                                ClsConditionBuilder.ComparisionOperator.Equals,
                                ClsConditionBuilder.DataType.NumericType,
                                wl_Title_empID
                       )

                        Case "Coordinator"
                            .Add("Enquiry.empid",
                                ClsConditionBuilder.ComparisionOperator.Equals,
                                ClsConditionBuilder.DataType.NumericType,
                                wl_Title_empID
                       )

                        Case "Team"
                            If wl_Title_empID = 0 Then 'only team selected
                                .Add("Enquiry.tid",
                                    ClsConditionBuilder.ComparisionOperator.Equals,
                                    ClsConditionBuilder.DataType.NumericType,
                                    wl_Title_TeamID
                               )

                            Else
                                .Add("Enquiry.tid",
                                    ClsConditionBuilder.ComparisionOperator.Equals,
                                    ClsConditionBuilder.DataType.NumericType,
                                    wl_Title_TeamID
                               )

                                .Add("Enquiry.empid",
                                    ClsConditionBuilder.ComparisionOperator.Equals,
                                    ClsConditionBuilder.DataType.NumericType,
                                    wl_Title_empID
                                )

                            End If
                    End Select
                Else
                    If CallingFrm <> "Organization" Then
                        .Add("Enquiry.empid",
                            ClsConditionBuilder.ComparisionOperator.Equals,
                            ClsConditionBuilder.DataType.NumericType,
                            wl_Title_empID
                       )
                    End If

                End If
                lsb_NewEnqSearchQuery = .GetQuery
            End With
            lsb_NewEnqSearchQuery = lsb_NewEnqSearchQuery & "  ORDER BY Enquiry.enqID Desc"

            ' The table is stored in the form-level odt_enquiry before binding, so the grid and
            ' that field refer to the same DataTable.
            odt_enquiry = clsDataStore.Access.FillStatement(lsb_NewEnqSearchQuery)
            grdNewEnquiry.DataSource = odt_enquiry
            ' Clearing the selection after binding means no row starts selected.
            grdNewEnquiry.ClearSelection()
            lblEnqTotal.Visible = True
            lblEnqTotal.Text = "All Leads"
            lblEnqTotal.ForeColor = Color.Black

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Passing True keeps the scope conditions from CallingFrm but skips the name, free-text and
    ''' lookup filters. The filter boxes keep their contents for the next Search.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Search(True)
            lblEnqTotal.Visible = True
            lblEnqTotal.Text = "All Leads"
            lblEnqTotal.ForeColor = Color.Black
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Typing in the name box removes any error icon set on it elsewhere, so the warning disappears
    ''' as soon as the user starts correcting it.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            ErrNewEnquiry.SetError(txtName, "")
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Procedures and Function for Executive Information Tab"
    ''' <summary>
    ''' One frmParameter instance is shared through ObjectForm.ObjFrmParameter. When none exists, it
    ''' is created as an MDI child of ow_Main and shown; otherwise the existing one gets focus. Both
    ''' paths preset cboParaType to CustomerType and move focus to the name box. A value added there
    ''' reaches this form's combo only after the matching refresh button is pressed.
    ''' </summary>
    Private Sub btnAddCustomer_Click(sender As Object, e As EventArgs) Handles btnAddCustomerType.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.CustomerType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.CustomerType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Number 1 pairs this refresh with the customer-type add button; wp_RefreshComboBox decides
    ''' which list that number reloads.
    ''' </summary>
    Private Sub btnCustomerRefresh_Click(sender As Object, e As EventArgs) Handles btnCustomerRefresh.Click
        Try
            Call wp_RefreshComboBox(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same create-or-reuse pattern as the customer-type button, preset to Region.
    ''' </summary>
    Private Sub btnAddRegion_Click(sender As Object, e As EventArgs) Handles btnAddRegion.Click
        Try

            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Region
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Region
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Number 2 pairs with the region add button; the reload itself happens in wp_RefreshComboBox.
    ''' </summary>
    Private Sub btnRefreshRegion_Click(sender As Object, e As EventArgs) Handles btnRefreshRegion.Click
        Try
            Call wp_RefreshComboBox(2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same create-or-reuse pattern, preset to Source.
    ''' </summary>
    Private Sub btnAddSource_Click(sender As Object, e As EventArgs) Handles btnAddSource.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Source
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Source
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Number 3 pairs with the source add button.
    ''' </summary>
    Private Sub btnRefreshSource_Click(sender As Object, e As EventArgs) Handles btnRefreshSource.Click
        Try
            Call wp_RefreshComboBox(3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same create-or-reuse pattern, preset to Priority.
    ''' </summary>
    Private Sub btnPriority_Click(sender As Object, e As EventArgs) Handles btnAddPriority.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Priority
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Priority
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Number 4 pairs with the priority add button.
    ''' </summary>
    Private Sub bntRefreshPriority_Click(sender As Object, e As EventArgs) Handles bntRefreshPriority.Click
        Try
            Call wp_RefreshComboBox(4)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#End Region

#Region "Events for Product GridView CellEdditing"
    ''' <summary>
    ''' The menu item calls the same procedure as btnProdAdd, so both entry points add product rows
    ''' identically.
    ''' </summary>
    Private Sub tsmAdd_Click(sender As Object, e As EventArgs) Handles tsmAdd.Click
        Try
            Call wp_AddProductDetail()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Calls the same procedure as btnProdEdit, so editing from the menu and from the button behave
    ''' the same.
    ''' </summary>
    Private Sub tsmEdit_Click(sender As Object, e As EventArgs) Handles tsmEdit.Click
        Try
            Call wp_EditProductDetail()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

End Class
