' Fills the team and "created by" employee combo boxes, keeps the note length counters current,
' and drives a floating, draggable date-filter panel that turns its name text and date pickers
' into a quotation search. Choosing a team refills the employee combo only in edition 5, and
' whether Org or Team rules apply depends on CallingMenu. wp_ShowDateFilter builds a base query
' from the edition, CallingMenu and the wl_Title_empID and wl_Title_TeamID fields, adds name and
' date conditions through ClsConditionBuilder, then passes the result to wp_FillSearchData and
' wp_AddTableStyles. The quick-date menu handlers only set the pickers, so the search and its
' title update run when btnFilter is clicked. The drag uses ll_mloc, which MouseDown writes and
' MouseMove reads.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Common Variables"
#End Region

#Region "Form Load & UnLoad"
    ''' <summary>
    ''' Loads the active teams whose empID is gl_EmpID into cboTeam, with tID as value and tName as
    ''' display text. Binding a DataSource selects its first row, so SelectedIndex is reset to -1 to
    ''' leave nothing chosen until the user commits a pick. That pick raises
    ''' SelectionChangeCommitted.
    ''' </summary>
    Private Sub wp_Fill_Combo_Team_By_Employee()
        Dim ldt_data As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Sql As String = "SELECT tID,tName from Team WHERE empID=" & gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True)
            ldt_data = clsDataStore.Access.FillStatement(ls_Sql)
            cboTeam.DataSource = ldt_data
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#Region "Fill Employee"
    ''' <summary>
    ''' Org rules for the "created by" list. TeamId 0 lists active, lead-assignable employees
    ''' flagged empShowNoTeam. Any other TeamId lists that team's active, lead-assignable members
    ''' plus its owner, so a no-team choice and a real team share one combo.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee_By_TeamID_Org(ByVal TeamId As Long)
        Dim ldt_data As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Sql As String
            If TeamId = 0 Then
                ls_Sql = "SELECT emp.empid, emp.empName FROM Employee AS emp " & _
               " WHERE emp.empShowNoTeam=" & _
               ClsValueParser.BooleanValue(True) & " AND emp.empIsActive=" & _
               ClsValueParser.BooleanValue(True) & " AND emp.empAssignLeads=" & _
               ClsValueParser.BooleanValue(True) & ""
            Else
                ' Team members come from TeamEmployee, and the owner comes from Team.empID in the
                ' second half of the UNION.
                ls_Sql = "SELECT te.empID, emp.empName FROM " & _
                " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID)" & _
                " LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & _
                " AND emp.empIsActive=" & _
                ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & _
                ClsValueParser.BooleanValue(True) & ""
                'Adding the Team Owner and selecting only those who are active and assigned leads
                ls_Sql = ls_Sql & "UNION select t.empID, " & "' ' + " & _
                 "emp.empName + " & "' (Owner)'" & _
                 " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & _
                 " AND emp.empIsActive=" & _
                ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & _
                ClsValueParser.BooleanValue(True) & ""
            End If
            ' The ORDER BY is appended after both halves, so it applies to the whole combined
            ' result and not to the owner select alone.
            ls_Sql = ls_Sql & " order by emp.empName "

            ' The combo takes its empID value and empName text from whichever query was built, so
            ' both branches must keep those two column names.
            ldt_data = clsDataStore.Access.FillStatement(ls_Sql)
            cboCreatedBy.DataSource = ldt_data
            cboCreatedBy.ValueMember = "empID"
            cboCreatedBy.DisplayMember = "empName"
            cboCreatedBy.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Team rules for the "created by" list: always the selected team's active, lead-assignable
    ''' members united with its owner. There is no TeamId 0 branch as in the Org variant.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee_By_TeamID_Team(ByVal TeamId As Long)
        Dim ldt_data As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Sql As String = "SELECT te.empID, emp.empName FROM " & _
               " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID)" & _
               " LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & _
                " AND emp.empIsActive=" & _
                ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & _
                ClsValueParser.BooleanValue(True) & ""
            'Adding the Team Owner and selecting only those who are active and assigned leads
            ls_Sql = ls_Sql & "UNION select t.empID, " & "' ' + " & _
             "emp.empName + " & "' (Owner)'" & _
             " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & _
             " AND emp.empIsActive=" & _
                ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & _
                ClsValueParser.BooleanValue(True) & ""

            ls_Sql = ls_Sql & " order by emp.empName "
            ldt_data = clsDataStore.Access.FillStatement(ls_Sql)
            cboCreatedBy.DataSource = ldt_data
            cboCreatedBy.ValueMember = "empID"
            cboCreatedBy.DisplayMember = "empName"
            cboCreatedBy.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region  'Fill Employee
    ''' <summary>
    ''' Only edition 5 refills the employee list. SelfFollowUp and History are listed with no
    ''' action, so committing a team there leaves cboCreatedBy unchanged. SelectedValue holds the
    ''' tID bound in wp_Fill_Combo_Team_By_Employee and is converted to Long when passed.
    ''' </summary>
    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.Arrow
        Try
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case frmQuotation.CallingMenuList.SelfFollowUp
                    Case frmQuotation.CallingMenuList.History
                    Case frmQuotation.CallingMenuList.Team
                        wp_Fill_Combo_Employee_By_TeamID_Team(cboTeam.SelectedValue)
                    Case CallingMenuList.Org
                        wp_Fill_Combo_Employee_By_TeamID_Org(cboTeam.SelectedValue)
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the used and allowed length, so 12 characters against a MaxLength of 500 shows
    ''' "12/500".
    ''' </summary>
    Private Sub txtHeaderNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeaderNote.TextChanged
        Try
            lblNotesCountHeader.Text = txtHeaderNote.Text.Length & "/" & txtHeaderNote.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub txtThankYouNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtThankYouNote.TextChanged
        Try
            lblNotesCountThankYou.Text = txtThankYouNote.Text.Length & "/" & txtThankYouNote.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs wp_Search(True) and then labels the view "All Quotations" in black. This also resets
    ''' any colour or text left by an earlier date-filter title.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click '--Menu Item -- All
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search(True)
            lblTrialentry.Visible = True
            lblTrialentry.Text = "All Quotations"
            lblTrialentry.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Toggles the date-filter panel. BringToFront runs first so the panel sits above other
    ''' controls in either state. On show, the panel is expanded and placed 900 pixels left of the
    ''' toolbar's right edge and 10 below its top, and the quick search box is hidden. On the next
    ''' click the panel is hidden.
    ''' </summary>
    Private Sub tsmiCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCustom.Click  '--Menu Item -- Custom Filters
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbDateFilter.BringToFront()
            If Not uegbDateFilter.Visible = True Then
                uegbDateFilter.Visible = True
                uegbDateFilter.Expanded = True
                uegbDateFilter.Location = New System.Drawing.Point(TlStrip.Right - 900, TlStrip.Top + 10)
                txtDateFilterName.Focus()
                ultraSearchBox.Visible = False
            Else
                txtDateFilterName.Focus()
                uegbDateFilter.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Hides the filter panel without clearing the name text or the pickers, so reopening it shows
    ''' the last criteria.
    ''' </summary>
    Private Sub btnCloseFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCloseFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbDateFilter.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Records where the left button went down, in panel coordinates, as the drag anchor that
    ''' MouseMove reads from ll_mloc.
    ''' </summary>
    Private Sub uegbDateFilter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbDateFilter.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Moves the panel by how far the pointer has moved from the anchor. If the press was at (20,5)
    ''' and the pointer is now at (30,8) inside the panel, the panel shifts by (10,3). After each
    ''' move the pointer sits near the anchor again, which keeps the grab point fixed.
    ''' </summary>
    Private Sub uegbDateFilter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbDateFilter.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                uegbDateFilter.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the quick-date context menu at offset (10,15) relative to the button.
    ''' </summary>
    Private Sub btnDateFilterSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDateFilterSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            cmsQuickDateQ.Show(btnDateFilterSearch, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Runs the search before setting the title, and the title is worked out from the same checked
    ''' states of the two pickers.
    ''' </summary>
    Private Sub wp_ShowCustomDateFilter()
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowDateFilter()
            wp_Set_DateFilter_Title()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds and runs the custom quotation search. Both editions return the same column list:
    ''' edition 5 joins Team for tName, and other editions supply an empty Team column so the grid
    ''' keeps the same shape. The name and date checks below add their conditions on top of the
    ''' menu-specific WHERE.
    ''' </summary>
    Private Sub wp_ShowDateFilter()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objFilter As New ClsConditionBuilder
            Dim ls_sql As String
            If lg_Edition = 5 Then
                ls_sql = " SELECT qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," & _
               "Customer.cusName as [Customer],qh.qhName, qh.qhNetAmount, Team.tName, emp.empName AS [Created By]" & _
               " FROM (((QuotationHeader qh " & _
               " LEFT JOIN Customer ON Customer.cusID=qh.cusID) " & _
               " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
               " LEFT JOIN Employee emp ON emp.empID=qh.empID) " & _
               " LEFT JOIN Team ON Team.tID=qh.tID "
            Else
                ls_sql = " SELECT qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," & _
              "Customer.cusName as [Customer],qh.qhName, qh.qhNetAmount, '' AS Team, emp.empName AS [Created By]" & _
              " FROM ((QuotationHeader qh " & _
              " LEFT JOIN Customer ON Customer.cusID=qh.cusID) " & _
              " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
              " LEFT JOIN Employee emp ON emp.empID=qh.empID "
            End If
            ' In edition 5 a TeamID of -1 means no team restriction for SelfFollowUp and History.
            ' For Team and Org, an empID of 0 means the whole team: TeamID 4 with empID 0 gives "
            ' WHERE qh.tID =4", while empID 7 also adds " AND qh.empID=7". Org with both IDs at -1
            ' adds no WHERE, so every quotation is searched.
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case frmQuotation.CallingMenuList.SelfFollowUp
                        ls_sql = ls_sql & " WHERE qh.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            ls_sql = ls_sql & " AND qh.tID =" & CStr(wl_Title_TeamID) & " "
                        End If
                    Case frmQuotation.CallingMenuList.History
                        ls_sql = ls_sql & " WHERE qh.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            ls_sql = ls_sql & " AND qh.tID =" & CStr(wl_Title_TeamID) & " "
                        End If
                    Case frmQuotation.CallingMenuList.Team
                        If wl_Title_empID = 0 Then
                            ls_sql = ls_sql & " WHERE qh.tID =" & CStr(wl_Title_TeamID)
                        Else
                            ls_sql = ls_sql & " WHERE qh.tID =" & CStr(wl_Title_TeamID)
                            ls_sql = ls_sql & " AND qh.empID=" & CStr(wl_Title_empID)
                        End If
                    Case frmQuotation.CallingMenuList.Org
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql
                        Else
                            If wl_Title_empID = 0 Then
                                ls_sql = ls_sql & " WHERE qh.tID =" & CStr(wl_Title_TeamID)
                            Else
                                ls_sql = ls_sql & " WHERE qh.tID =" & CStr(wl_Title_TeamID)
                                ls_sql = ls_sql & " AND qh.empID=" & CStr(wl_Title_empID)
                            End If
                        End If
                End Select
            Else
                ' Outside edition 5, SelfFollowUp filters on the logged-in gl_EmpID and not the
                ' title employee. Org filters on wl_Title_empID only when it is zero or more. Any
                ' other CallingMenu value adds no WHERE.
                Select Case CallingMenu
                    Case frmQuotation.CallingMenuList.SelfFollowUp
                        ls_sql = ls_sql & " WHERE qh.empID = " & gl_EmpID

                    Case frmQuotation.CallingMenuList.Org
                        If wl_Title_empID >= 0 Then
                            ls_sql = ls_sql & " WHERE qh.empID=" & CStr(wl_Title_empID)
                        End If
                End Select
            End If
            ' The menu-specific query, which may already contain a WHERE, becomes the builder's
            ' base, and GetQuery later returns it with the added conditions.
            objFilter.BaseQuery = ls_sql
            ' A non-empty name is rejected if HasSpecialChr finds a disallowed character. In that
            ' case the error icon is set and Exit Try skips the search, so the grid keeps its
            ' previous rows; the Finally block still restores the cursor. Valid text clears the
            ' error and has its single quotes doubled before becoming a Contains condition on
            ' qh.qhName.
            If Not txtDateFilterName.Text = "" Then
                If HasSpecialChr(txtDateFilterName.Text) Then
                    errProvider.SetError(txtDateFilterName, "Search Criteria does not allow following characters:" & vbCrLf & "',*,[,]")
                    Exit Try
                Else
                    errProvider.SetError(txtDateFilterName, "")
                    objFilter.Add("qh.qhName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtDateFilterName.Text.Replace("'", "''"), , True)
                End If
            Else
                errProvider.SetError(txtDateFilterName, "")
            End If
            ' The three checked combinations give a lower bound only, both bounds, or an upper
            ' bound only, and both bounds include their end dates. With neither picker checked, no
            ' date condition is added.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                objFilter.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
            End If
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                objFilter.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                objFilter.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                objFilter.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
            End If
            ls_sql = objFilter.GetQuery
            ' Sorts by qhID descending, so the newest quotation IDs come first.
            ls_sql = ls_sql & "  ORDER BY  qh.qhID DESC"
            wp_FillSearchData(ls_sql)
            wp_AddTableStyles()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets the result title from the picker states and uses the same four cases as the date
    ''' conditions in wp_ShowDateFilter. Dates are shown as two-digit day, abbreviated month and
    ''' two-digit year. With neither picker checked the title reads "All Quotations".
    ''' </summary>
    Private Sub wp_Set_DateFilter_Title()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblTrialentry.ForeColor = Color.Black
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                lblTrialentry.Text = "Quotation date for the period " + Format(dtpFromDate.Value, "dd-MMM-yy") + _
                " to " + Format(dtpToDate.Value, "dd-MMM-yy")
            ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                lblTrialentry.Text = "Quotation date from " + Format(dtpFromDate.Value, "dd-MMM-yy")
            ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                lblTrialentry.Text = "Quotation date till " + Format(dtpToDate.Value, "dd-MMM-yy")
            Else
                lblTrialentry.Text = "All Quotations"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets both pickers to the current month from clsApp.DatePeriod, which fills the two ByRef
    ''' dates, and checks both pickers so that a later filter uses the full range. It does not run a
    ''' search.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Current.Month(ldt_fromdate, ldt_todate)
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets both pickers to the previous week from clsApp.DatePeriod and checks both. The search
    ''' and its title run only when the filter button is clicked.
    ''' </summary>
    Private Sub tsmiQPreviousWeek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiQPreviousWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Previous.Week(ldt_fromdate, ldt_todate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Like the previous-week handler, but fills the pickers with the previous month's range.
    ''' </summary>
    Private Sub tsmiQPreviousMonth_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiQPreviousMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Previous.Month(ldt_fromdate, ldt_todate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fills the pickers with the previous year's range and checks both, so both bounds are used.
    ''' </summary>
    Private Sub tsmiQPreviousYear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiQPreviousYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Previous.Year(ldt_fromdate, ldt_todate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills both pickers with today's range from clsApp.DatePeriod, so both dates of the filter
    ''' come from that one call.
    ''' </summary>
    Private Sub tsmiQCurrentToday_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiQCurrentToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Current.Today(ldt_fromdate, ldt_todate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the pickers with the current week's range and checks both. As with the other
    ''' quick-date items, results update only after the filter button is clicked.
    ''' </summary>
    Private Sub tsmiQCurrentWeek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiQCurrentWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_fromdate As Date
        Dim ldt_todate As Date
        Try
            clsApp.DatePeriod.Current.Week(ldt_fromdate, ldt_todate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_fromdate
            dtpToDate.Value = ldt_todate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
