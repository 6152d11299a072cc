' Extends the reports form with the title-selection flow and the SQL for the lead-by-product
' report. The title fields for employee, team and the show-no-team flag are shared state. A title
' click opens a dialog chosen by edition and CallingFrm, copies the dialog's picks back into those
' fields, then calls wp_SetIcon and wp_Query. wf_Query_1701 reads the same fields and the two date
' pickers to build a SELECT text, while wp_Set_Team_by_EmmployeeID fills the team fields from the
' employee's team membership. Two menu handlers pass export requests to the Excel export routines
' and report any error in a message box.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finds the team for wl_Title_empID. The WHERE on te.empID keeps only teams that list this
    ''' employee, so the LEFT JOINs act as inner joins here.
    ''' </summary>
    Private Sub wp_Set_Team_by_EmmployeeID()

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As New DataTable
            Dim lsqlquery As String = "SELECT t.tID, t.tName FROM  (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID) LEFT JOIN Employee AS emp ON Te.empID= emp.empID WHERE te.empID = " & wl_Title_empID
            dt = clsDataStore.Access.FillStatement(lsqlquery)


            ' An employee in several teams returns several rows and only row 0 is used. The query
            ' has no ORDER BY, so which team that is depends on the order the database returns.
            If dt.Rows.Count > 0 Then
                wl_Title_TeamID = dt.Rows(0)("tID")
                ws_Title_TeamName = dt.Rows(0)("tName")
            Else
                ' With no membership the team id becomes 0 and the name becomes a readable label
                ' for display.
                wl_Title_TeamID = 0
                ws_Title_TeamName = "- NO TEAM -"
            End If

        Catch ex As Exception
            ' Errors are shown but not rethrown, so the team fields keep their earlier values. The
            ' cursor is reset after the Try on either path.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Opens the title dialog for the current role. In edition 5, CallingFrm selects one of five
    ''' dialogs; other editions handle only "Organization", and unmatched values do nothing. Each
    ''' dialog starts from the current selection, and results are copied back only when pIsOkAction
    ''' is set.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click


        Me.Cursor = Cursors.WaitCursor

        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm

                    'salesperson
                    Case "My"

                        ' The salesperson dialog gets the team and the show-no-team flag but not
                        ' the employee, and only the team comes back, so the employee stays fixed.
                        Dim frmmy As New frmSetTitleMy
                        frmmy.pTeamID = wl_Title_TeamID
                        frmmy.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        frmmy.ShowDialog()

                        ' The fields are assigned before wp_SetIcon and wp_Query run, so both
                        ' calls run after the new selection is stored.
                        If frmmy.pIsOkAction Then
                            wl_Title_TeamID = frmmy.pTeamID
                            ws_Title_TeamName = frmmy.pTeamName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        ' A form shown with ShowDialog is hidden rather than disposed when it
                        ' closes, so it is disposed here after its properties have been read.
                        frmmy.Dispose()
                        frmmy = Nothing

                        'team leader
                    Case "Team"

                        ' The team leader dialog can change both the team and the employee.
                        Dim frmteam As New frmSetTitleTeam
                        frmteam.pTeamID = wl_Title_TeamID
                        frmteam.pEmpID = wl_Title_empID
                        frmteam.ShowDialog()

                        If frmteam.pIsOkAction Then
                            wl_Title_TeamID = frmteam.pTeamID
                            ws_Title_TeamName = frmteam.pTeamName

                            wl_Title_empID = frmteam.pEmpID
                            ws_Title_empName = frmteam.pEmpName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        frmteam.Dispose()
                        frmteam = Nothing

                        'coordinator
                    Case "Coordinator"

                        ' The coordinator and organization dialogs also return the show-no-team
                        ' flag, which this form later passes to the salesperson dialog.
                        Dim frmCor As New frmSetTitleCoordinator
                        frmCor.pEmpID = wl_Title_empID
                        frmCor.pTeamID = wl_Title_TeamID
                        frmCor.ShowDialog()
                        If frmCor.pIsOkAction Then


                            wl_Title_empID = frmCor.pEmpID
                            ws_Title_empName = frmCor.pEmpName

                            wb_Title_Employee_ShowNoTeam = frmCor.pEmpShowNoTeam

                            wl_Title_TeamID = frmCor.pTeamID
                            ws_Title_TeamName = frmCor.pTeamName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        frmCor.Dispose()
                        frmCor = Nothing

                        'co-coordinator / adhoc
                    Case "Adhoc"

                        Dim frmadhoc As New frmSetTitleAdhoc
                        frmadhoc.pTeamID = wl_Title_TeamID
                        frmadhoc.pEmpID = wl_Title_empID
                        frmadhoc.ShowDialog()
                        If frmadhoc.pIsOkAction Then

                            wl_Title_empID = frmadhoc.pEmpID
                            ws_Title_empName = frmadhoc.pEmpName
                            wl_Title_TeamID = frmadhoc.pTeamID
                            ws_Title_TeamName = frmadhoc.pTeamName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        frmadhoc.Dispose()
                        frmadhoc = Nothing

                        'manager
                    Case "Organization"

                        Dim frmorg As New frmSetTitleOrganization
                        frmorg.pTeamID = wl_Title_TeamID
                        frmorg.pEmpID = wl_Title_empID
                        frmorg.ShowDialog()

                        If frmorg.pIsOkAction Then

                            wl_Title_empID = frmorg.pEmpID
                            ws_Title_empName = frmorg.pEmpName

                            wb_Title_Employee_ShowNoTeam = frmorg.pEmpShowNoTeam

                            wl_Title_TeamID = frmorg.pTeamID
                            ws_Title_TeamName = frmorg.pTeamName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        frmorg.Dispose()
                        frmorg = Nothing

                End Select


            Else

                Select Case CallingFrm

                    'manager
                    Case "Organization"

                        ' Outside edition 5 the organization dialog works on the employee only;
                        ' the team fields are neither passed nor updated.
                        Dim frmorg As New frmSetTitleOrganization_Others

                        frmorg.pEmpID = wl_Title_empID

                        frmorg.ShowDialog()

                        If frmorg.pIsOkAction Then

                            wl_Title_empID = frmorg.pEmpID
                            ws_Title_empName = frmorg.pEmpName

                            'change icon if no team
                            wp_SetIcon()
                            'to update title and data
                            wp_Query()

                        End If

                        frmorg.Dispose()
                        frmorg = Nothing

                End Select


            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Builds the report SQL in three stages: a WHERE on employee and team by role, date conditions
    ''' through the builder, then ORDER BY. On an exception the message is shown and the function
    ''' ends without a Return, so the caller receives Nothing.
    ''' </summary>
    Private Function wf_Query_1701() As String
        Me.Cursor = Cursors.WaitCursor

        'sub query
        Dim wsCondition As String = ""

        ' initialise condition builder
        Dim condition As Object = New ClsConditionBuilder
        Dim wsQuery = String.Empty
        Try

            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"

                        wsCondition = " WHERE Enquiry.empID =" & wl_Title_empID
                        ' Team -1 means any team. For example, employee 7 with team -1 gives "
                        ' WHERE Enquiry.empID =7", and team 3 adds " AND Enquiry.tID =3".
                        If wl_Title_TeamID <> -1 Then
                            wsCondition = wsCondition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                        'coordinator
                    Case "Coordinator"

                        wsCondition = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            wsCondition = wsCondition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                        'team leader
                    Case "Team"

                        ' The team is always filtered; employee 0 means the whole team.
                        If wl_Title_empID = 0 Then
                            wsCondition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wsCondition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wsCondition = wsCondition & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                        'coadhoc
                    Case "Adhoc"

                        ' Ad hoc: employee only when team is 0, team only when employee is 0,
                        ' otherwise both columns.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wsCondition = wsCondition & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wsCondition = wsCondition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wsCondition = wsCondition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wsCondition = wsCondition & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                        'manager
                    Case "Organization"

                        ' -1 for both means no filter. Other pairs not matched below, such as team
                        ' -1 with employee 5, also leave wsCondition empty and return all leads.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wsCondition = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wsCondition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            wsCondition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wsCondition = wsCondition & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                End Select

            Else

                ' Other editions filter by employee only when the id is above zero; 0 or -1
                ' returns every employee's leads.
                If wl_Title_empID > 0 Then
                    wsCondition = " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If


            ' The RIGHT JOIN starts from EnquiryProduct, so each enquiry-product pair is one row.
            ' An enquiry with two products appears twice with the same Lead No. The bracketed
            ' aliases become the result's column names.
            wsQuery = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                      " Product.prodName AS [Product Name], Enquiry.enqName AS [Name], " & _
                      " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqMoblie AS [Mobile No], " & _
                      " Enquiry.enqAmount AS [Amount], Enquiry.enqNextFupRemarks AS [Last Followup Notes], " & _
                      " Enquiry.enqNextFupDate AS [Next Followup Date],  " & _
                      " Status.syscName AS [Closure], Enquiry.enqStatusRemarks AS [Closure Notes], Enquiry.enqRemarks AS [Notes], " & _
                      " Emp.empName AS [Assigned To], leadstage.usrcName AS [Lead Stage] " & _
                      " FROM (((((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                      " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                      " LEFT JOIN usrChild AS leadstage ON Enquiry.enqStage_usrcID = leadstage.usrcID)" & _
                      " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID= Status.syscID) " & _
                      " LEFT JOIN Employee AS Emp ON Enquiry.empID = Emp.empID) " & _
                      " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
                      wsCondition

            condition.BaseQuery = wsQuery

            ' The three checks cover the three checked combinations. Neither checked adds no date
            ' condition, and both checked gives an inclusive enqDate range.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            wsQuery = condition.GetQuery
            ' ORDER BY is appended to the builder's output, keeping it at the end of the statement
            ' after any conditions the builder added.
            wsQuery = wsQuery & " ORDER BY Enquiry.enqID ASC"
            Return wsQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Function


    ''' <summary>
    ''' Export handlers only delegate, adding the wait cursor and the error box. Open and Save As
    ''' differ only in the routine they call.
    ''' </summary>
    Private Sub tsmiOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOpen.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel_Open()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSaveAs.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel_SaveAs()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
