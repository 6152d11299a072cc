' Loads enquiry leads into the grdEnquiry grid, either as the list of pending follow-ups or as a
' filtered search. Both routines pick a SELECT whose column list depends on lg_Edition: with 5 it
' joins Team and returns tName, otherwise it returns an empty Team column. They then narrow the
' rows by CallingFrm using wl_Title_empID and wl_Title_TeamID. Date and search-field conditions
' come from ClsConditionBuilder, while scope filters are concatenated straight into the text. The
' finished statement goes through clsDataStore.Access.FillStatement, and the table is kept in
' dt_followup and bound to the grid.
#Region " FRMFOLLOWUP "

#Region "FRMFOLLOWUP - Imports"

Imports System.Data.OleDb

#End Region

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "FRMFOLLOWUP - HELPER DECLARATIONS"

    'Title ID

#End Region 'Helper Declarations

#Region "FRMFOLLOWUP - HELPER SUB & FUNCTIONS"

    ''' <summary>
    ''' Shows open leads whose next follow-up is due today or earlier, or has no date at all,
    ''' limited to the scope chosen by CallingFrm. The WHERE clause is opened with a parenthesis in
    ''' the base text and closed after the builder's condition.
    ''' </summary>
    Private Sub wp_Fill_PendingFollowup()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim objConditionBuilder As New ClsConditionBuilder

            Dim ls_SQL As String
            Dim ls_TeamHeader As String

            ' Both SELECTs return the same columns in the same order, so the grid layout does not
            ' depend on the edition. Only the fifth column source differs, either Team.tName or a
            ' blank literal.
            If lg_Edition = 5 Then

                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name]," & _
                "Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail," & _
                "Enquiry.enqAmount,Enquiry.enqID as [Lead No], Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], Team.tName, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
        " FROM (Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN Team" & _
        " ON Team.tID=Enquiry.tID" & _
        " WHERE ("

            Else
                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name]," & _
                "Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail," & _
                    "Enquiry.enqAmount,Enquiry.enqID as [Lead No], Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], '' AS Team, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                " FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ("
            End If


            ' An empty BaseQuery makes GetQuery return only the date condition, which is then
            ' placed inside the parenthesis opened by "WHERE (".
            objConditionBuilder.BaseQuery = ""


            objConditionBuilder.Add("Enquiry.enqNextFupDate", _
                                    ClsConditionBuilder.ComparisionOperator.LessThanOrEquals, _
                                    ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, True)


            ls_TeamHeader = objConditionBuilder.GetQuery

            ' The result reads "WHERE (<date <= today> Or enqNextFupDate Is Null) AND
            ' enqStatus_syscID=0". For example, a lead due tomorrow is left out, a lead due
            ' yesterday is kept, and a lead with no next date is kept. The parentheses stop the Or
            ' from escaping the status test.
            ls_SQL = ls_SQL & ls_TeamHeader & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0 "

            If lg_Edition = 5 Then

                ' Scope filters apply only in edition 5. A CallingFrm value not listed here adds
                ' no filter.
                Select Case CallingFrm

                    Case "My"

                        ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID

                        ' A team ID of -1 means no team restriction. With any other value, the
                        ' lead must belong to that team as well as to the employee.
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                        End If

                    Case "Coordinator"

                        ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If

                    Case "Team"

                        ' With empID 0 the whole team is listed. Otherwise the list is limited to
                        ' one employee within that team.
                        If wl_Title_empID = 0 Then

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                        Else

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID

                        End If

                    Case "Organization"

                        ' With both IDs at -1 every open lead is listed. When the team is 0 or
                        ' above, empID 0 adds a team filter and a positive empID adds a team and
                        ' employee filter. Any other combination falls through with no extra
                        ' filter.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then

                            ls_SQL = ls_SQL

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID


                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then

                            ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID

                        End If

                End Select
            Else
                ' Outside edition 5 only the "My" view is restricted, and it is restricted by
                ' wl_Title_empID.
                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID
                End Select

            End If

            ' Leads with no positive empID are dropped in every edition and scope. Rows sort by
            ' follow-up date and then by lead date.
            ls_SQL = ls_SQL & " AND Enquiry.empID > 0" & " ORDER BY Enquiry.enqNextFupDate, Enquiry.enqDate ASC"

            ' FillStatement's table replaces dt_followup, and ClearSelection keeps any row from
            ' appearing selected after the rebind.
            dt_followup = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_followup

            grdEnquiry.ClearSelection()

        Catch ex As Exception
            ' Any failure in building or running the query is only shown to the user, and the grid
            ' keeps its previous data source.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' This line sits after the Try block, so the cursor is restored whether the fill succeeded
        ' or an exception was caught.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Searches open leads with the same scope rules, plus the name, lead number, text field and
    ''' lookup filters from the form. When showAll is True, every search control and the pending
    ''' check box are ignored. The lead-number numeric check still runs first, though.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ls_TeamHeader As String = ""
            Dim ls_SQL As String

        Dim objConditionBuilder As New ClsConditionBuilder
            Dim obJConditionBuilderHeader As New ClsConditionBuilder

            ' The lead number must be numeric before any SQL is built, so a value like "12a" stops
            ' the search with an error on that box. Because Exit Sub skips the cursor reset at the
            ' end, each early exit restores the cursor itself.
            If txtSEnquiryNo.Text <> "" And Not IsNumeric(txtSEnquiryNo.Text) Then
                ErrFollowUp.SetError(txtSEnquiryNo, "Please enter Numeric value")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            Else
                ErrFollowUp.SetError(txtSEnquiryNo, "")
            End If

            ' The status test is already in the WHERE clause, so every later condition, including
            ' the builder's, must start with AND.
            If lg_Edition = 5 Then
                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name]," & _
                "Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail," & _
                "Enquiry.enqAmount,Enquiry.enqID as [Lead No], Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], Team.tName, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
        " FROM (Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN Team" & _
        " ON Team.tID=Enquiry.tID" & _
        " WHERE Enquiry.enqStatus_syscID=0 "
            Else
                ls_SQL = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name]," & _
                "Enquiry.enqContactPerson, Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail," & _
                    "Enquiry.enqAmount,Enquiry.enqID as [Lead No], Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], '' AS Team, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                " FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID=0 "
            End If

            ' Team filters here match wl_Fill_PendingFollowup except in "Organization": any case
            ' other than both -1 filters by team, and by employee too unless empID is 0, whatever
            ' the team's sign.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                Case "My"

                    ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID

                    If wl_Title_TeamID <> -1 Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                    End If

                Case "Coordinator"

                    ls_SQL = ls_SQL & " AND Enquiry.empID =" & wl_Title_empID

                    If wl_Title_TeamID <> -1 Then
                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                    End If

                Case "Team"

                    If wl_Title_empID = 0 Then

                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID

                    Else

                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                        ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID

                    End If

                Case "Organization"

                    If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then

                        ls_SQL = ls_SQL

                    ElseIf wl_Title_empID = 0 Then

                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID


                    Else

                        ls_SQL = ls_SQL & " AND Enquiry.tID =" & wl_Title_TeamID
                        ls_SQL = ls_SQL & " AND Enquiry.empID=" & wl_Title_empID

                    End If

                End Select
            Else
                Select Case CallingFrm
                    Case "My"
                        ' The non-edition-5 "My" search filters by gl_EmpID, whereas the pending
                        ' list uses wl_Title_empID.
                        ls_SQL = ls_SQL & " and Enquiry.Empid = " & gl_EmpID

                End Select

            End If

            ' The trailing space matters because the builder's conditions, the pending clause and
            ' ORDER BY are appended straight after it.
            ls_SQL = ls_SQL & " AND Enquiry.empID > 0 "

            ' Search conditions are added on top of this base text, so the builder's output later
            ' replaces ls_SQL as a whole.
            objConditionBuilder.BaseQuery = ls_SQL

            ' Each text box is checked with HasSpecialChr before it is used. A rejected value
            ' marks that box and ends the search, and an empty box clears its error mark.
            If showAll = False Then
                If txtSName.Text <> "" Then

                    If HasSpecialChr(txtSName.Text) Then
                        ErrFollowUp.SetError(txtSName, "A search string cannot contain any of the following characters:" & _
                                        vbNewLine & "',*,[,]")
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    Else
                        ErrFollowUp.SetError(txtSName, "")
                    End If

                    ' Single quotes are doubled so that the text forms a valid SQL string literal
                    ' inside the Contains condition.
                    objConditionBuilder.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)

                Else
                    ErrFollowUp.SetError(txtSName, "")
                End If

                If txtSEnquiryNo.Text <> "" Then

                    If HasSpecialChr(txtSEnquiryNo.Text) Then
                        ErrFollowUp.SetError(txtSEnquiryNo, "A search string cannot contain any of the following characters:" & _
                                        vbNewLine & "',*,[,]")
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    Else
                        ErrFollowUp.SetError(txtSEnquiryNo, "")
                    End If

                    ' The lead number was confirmed numeric earlier, so it is matched with an
                    ' exact numeric comparison rather than a text one.
                    objConditionBuilder.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnquiryNo.Text.Replace("'", "''"), Nothing, True)

                Else
                    ErrFollowUp.SetError(txtSEnquiryNo, "")
                End If


                If txtSearchValue.Text <> "" Then

                    If HasSpecialChr(txtSearchValue.Text) Then
                        ErrFollowUp.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & _
                                        vbNewLine & "',*,[,]")
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    Else
                        ErrFollowUp.SetError(txtSearchValue, "")
                    End If

                    ' The selected value from 1 to 8 chooses which enquiry column the free text is
                    ' matched against. Any other value adds no condition even though the box is
                    ' filled.
                    Select Case cboSearchText.SelectedValue
                        Case 1
                            objConditionBuilder.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 2

                            objConditionBuilder.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 3

                            objConditionBuilder.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 4
                            objConditionBuilder.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 5
                            objConditionBuilder.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 6
                            objConditionBuilder.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 7
                            objConditionBuilder.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 8
                            objConditionBuilder.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End Select

                End If

                ' A lookup filter applies only when cboSearchValue has a selection. cboSearchCombo
                ' then chooses which ID column must equal that value, for example 8 matches the
                ' assigned employee.
                If IsNothing(cboSearchValue.SelectedValue) = False Then
                    Select Case cboSearchCombo.SelectedValue
                        Case 1
                            objConditionBuilder.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 2
                            objConditionBuilder.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 3
                            objConditionBuilder.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                        Case 4
                            objConditionBuilder.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 5
                            objConditionBuilder.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                        Case 6
                            objConditionBuilder.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                        Case 7
                            objConditionBuilder.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                        Case 8
                            objConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                    End Select


                End If
                ' GetQuery here must return the base query followed by all added conditions,
                ' because its output replaces ls_SQL and gets the ORDER BY appended.
                ls_SQL = objConditionBuilder.GetQuery

                ' The pending filter uses its own builder with no BaseQuery, so its output is just
                ' the date test. That test is wrapped in "AND ( ... Or enqNextFupDate Is Null)" to
                ' give the same due-or-undated rule as the pending list.
                If chkPendingFup.Checked = True And lg_Edition = 5 Then
                    obJConditionBuilderHeader.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LessThanOrEquals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, True)
                    ls_TeamHeader = obJConditionBuilderHeader.GetQuery

                    ls_TeamHeader = " AND (" & ls_TeamHeader & " Or Enquiry.enqNextFupDate Is Null) "

                End If


            End If

            ' ls_TeamHeader stays empty unless the pending filter was built. The search sorts only
            ' by next follow-up date, not by lead date.
            ls_SQL = ls_SQL & ls_TeamHeader & " ORDER BY Enquiry.enqNextFupDate ASC"

            dt_followup = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_followup

            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

#End Region 'Helper Sub

#Region "FRMFOLLOWUP - ITransaction Implementation"

    ''' <summary>
    ''' Meets ITransaction.wp_Fill by showing and then restoring the wait cursor. The Try block
    ''' holds no statements, so no data is loaded here.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill

        Me.Cursor = Cursors.WaitCursor

        Try



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

#End Region 'ITransaction Implementation

#Region "FRMFOLLOWUP - Grid Implementations"


#End Region

End Class

#End Region
