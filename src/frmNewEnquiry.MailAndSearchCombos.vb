' Builds and opens the email and SMS dialogs for the current lead, refreshes the form, opens the
' parameter form set to lead stages, and fills the search controls. The mail and SMS routines read
' the lead's text boxes, build a message, and hand it to the single dialog held in ObjectForm. If
' that dialog already exists, they only restore it. The search section fills cboSearchText and
' cboSearchCombo with fixed ID and label lists, which are trimmed by lg_Edition. Picking an entry
' in cboSearchCombo then reloads cboSearchValue through one of the wp_FillSearch_ routines, so the
' IDs in wp_FillSearch_Combo and the dispatch in its SelectionChangeCommitted handler must stay in
' step. Every routine sets the wait cursor and restores the arrow after its Try block, so the
' cursor comes back even when an error is caught and shown.
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

#Region "MAIL CODE"
    ''' <summary>
    ''' Chooses the employee from cboEmpAssignedTo when Executive is True, otherwise from
    ''' wl_Title_empID. It then looks up that employee's name and email and opens the email dialog
    ''' addressed to them, with the lead's contact details as the body.
    ''' </summary>
    Private Sub wp_EmployeeMail(ByVal Executive As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_EmployeeID As Long
            Dim lp_EnquiryNo As Long
            Dim lp_MsgLine As String
            Dim lp_EmpEmail As String = ""
            Dim lp_EmpName As String = ""
            Dim ldt_Employee As DataTable = New DataTable
            Dim lp_sql As String

            ' The text is converted implicitly to Long, so a non-numeric enquiry number throws
            ' here and the Catch shows the message.
            lp_EnquiryNo = txtEnquiryNo.Text
            If Executive = True Then
                lp_EmployeeID = cboEmpAssignedTo.SelectedValue
            Else
                lp_EmployeeID = wl_Title_empID
            End If

            If lp_EmployeeID <> 0 Then
                lp_sql = "SELECT emp.empName , emp.empEmail FROM  Employee emp " & _
                         " WHERE emp.empID = " & lp_EmployeeID
                ' The ID is a Long, so only digits are concatenated into the SQL. If no Employee
                ' row matches, Rows(0) throws and the Catch reports it.
                ldt_Employee = clsDataStore.Access.FillStatement(lp_sql)
                If IsDBNull(ldt_Employee.Rows(0)("empName")) Then
                    lp_EmpName = ""
                Else
                    lp_EmpName = ldt_Employee.Rows(0)("empName")
                End If
                If IsDBNull(ldt_Employee.Rows(0)("empEmail")) Then
                    lp_EmpEmail = ""
                Else
                    lp_EmpEmail = ldt_Employee.Rows(0)("empEmail")
                End If
            Else
                lp_EmpName = "- UNASSIGNED -"
                lp_EmpEmail = ""
            End If
            ' For lead 105 the body starts "Lead No.: 105", then one line each for name and
            ' contact person, a blank line, the address block, a blank line, then telephone,
            ' mobile and email, all separated by CrLf.
            lp_MsgLine = "Lead No.: " & lp_EnquiryNo & ControlChars.CrLf & "Name: " & txtName.Text & _
                        ControlChars.CrLf & "Contact Person: " & txtContactPerson.Text & _
                        ControlChars.CrLf & ControlChars.CrLf & "Address: " & ControlChars.CrLf & txtAddress.Text & _
                        ControlChars.CrLf & ControlChars.CrLf & "Telephone: " & txtTelNo.Text & _
                        ControlChars.CrLf & "Mobile: " & txtMobileNo.Text & _
                        ControlChars.CrLf & "Email ID: " & txtEmailId.Text

            ' Only one email dialog is kept in ObjectForm. If one is already set, the details
            ' built above are discarded and the existing window is restored and focused instead.
            If IsNothing(ObjectForm.objfrmEmail) Then
                ObjectForm.objfrmEmail = New frmEmail()
                ObjectForm.objfrmEmail.EmailName = lp_EmpName
                ObjectForm.objfrmEmail.MailID = lp_EmpEmail
                ObjectForm.objfrmEmail.Subject = "Contact details for " & txtName.Text
                ObjectForm.objfrmEmail.Message = lp_MsgLine
                ObjectForm.objfrmEmail.p_CallingFrm = "Employee"
                ' The dialog is told whether a recipient address exists, and is still shown so the
                ' text can be seen when the address is empty.
                If lp_EmpEmail = "" Then
                    ObjectForm.objfrmEmail.pCanSendMail = False
                Else
                    ObjectForm.objfrmEmail.pCanSendMail = True
                End If

                ' ShowDialog is modal, so this call returns only when the email form is closed.
                ObjectForm.objfrmEmail.ShowDialog()
            Else
                ObjectForm.objfrmEmail.WindowState = FormWindowState.Normal
                ObjectForm.objfrmEmail.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Opens the SMS dialog for the lead's customer, using the mobile number and a thank-you
    ''' message that quotes the enquiry number.
    ''' </summary>
    Private Sub wp_CustomerSMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_EnquiryNo As Long
            Dim lp_strMobileNo As String = ""
            Dim lp_CusMobile As String = ""
            Dim lp_CusName As String = ""
            Dim lp_MsgLine As String

            ' As in the mail routines, non-numeric text here throws and is reported by the Catch.
            lp_EnquiryNo = txtEnquiryNo.Text
            lp_CusMobile = txtMobileNo.Text
            lp_CusName = txtName.Text
            ' For enquiry 105 the middle line reads "Your Reference No. is 105.", with a blank
            ' line before and after it.
            lp_MsgLine = "Thanks for your interest in our products & services." & ControlChars.CrLf & ControlChars.CrLf & _
                            "Your Reference No. is " & lp_EnquiryNo & "." & ControlChars.CrLf & ControlChars.CrLf & _
                            "We will attend you shortly."

            ' As with email, a single SMS dialog is reused. An existing one keeps its old contents
            ' and is only restored and focused.
            If IsNothing(ObjectForm.objfrmSMS) Then
                ObjectForm.objfrmSMS = New frmSMS
                ObjectForm.objfrmSMS.SMSName = lp_CusName
                ObjectForm.objfrmSMS.SMSMobile = lp_CusMobile
                ObjectForm.objfrmSMS.SMSMessage = lp_MsgLine
                ObjectForm.objfrmSMS.p_CallingFrm = "Customer"
                ' An empty mobile box sets pCanSendSMS to False, but the dialog still opens.
                If lp_CusMobile = "" Then
                    ObjectForm.objfrmSMS.pCanSendSMS = False
                Else
                    ObjectForm.objfrmSMS.pCanSendSMS = True
                End If
                ObjectForm.objfrmSMS.ShowDialog()
            Else
                ObjectForm.objfrmSMS.WindowState = FormWindowState.Normal
                ObjectForm.objfrmSMS.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as wp_CustomerEmail's employee counterpart, but addressed to the customer typed on
    ''' the form with a fixed subject and a thank-you body quoting the enquiry number. No database
    ''' lookup is made.
    ''' </summary>
    Private Sub wp_CustomerEmail()
        Me.Cursor = Cursors.WaitCursor
        Dim lp_EnquiryNo As Long
        Dim lp_MsgLine As String
        Dim lp_eMail As String = ""
        Dim lp_CusName As String = ""
        Try
            lp_EnquiryNo = txtEnquiryNo.Text
            lp_CusName = txtName.Text
            lp_eMail = txtEmailId.Text
            lp_MsgLine = "Thanks for your interest in our products & services." & ControlChars.CrLf & ControlChars.CrLf & _
                            "Your Reference No. is " & lp_EnquiryNo & "." & ControlChars.CrLf & ControlChars.CrLf & _
                            "We will attend you shortly."

            If IsNothing(ObjectForm.objfrmEmail) Then
                ObjectForm.objfrmEmail = New frmEmail()
                ObjectForm.objfrmEmail.EmailName = lp_CusName
                ObjectForm.objfrmEmail.MailID = lp_eMail
                ObjectForm.objfrmEmail.Subject = "Thank you for your interest in our products & services."
                ObjectForm.objfrmEmail.Message = lp_MsgLine
                ObjectForm.objfrmEmail.p_CallingFrm = "Customer"
                ' A blank email box disables sending through pCanSendMail, while the dialog is
                ' still shown.
                If lp_eMail = "" Then
                    ObjectForm.objfrmEmail.pCanSendMail = False
                Else
                    ObjectForm.objfrmEmail.pCanSendMail = True
                End If
                ObjectForm.objfrmEmail.ShowDialog()
            Else
                ObjectForm.objfrmEmail.WindowState = FormWindowState.Normal
                ObjectForm.objfrmEmail.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "UltraToolbar"
    ''' <summary>
    ''' Calls wp_New(0), wp_Fill_Refresh and wp_grdEnquiryFill in that order. An exception in one
    ''' skips the rest and is shown once by the Catch.
    ''' </summary>
    Private Sub wp_Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_New(0)
            Call wp_Fill_Refresh()
            Call wp_grdEnquiryFill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "btnRefresh Click"
    Private Sub btnRefreshLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshLead.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wp_Refresh handles its own cursor and errors, so this outer Try only catches what
            ' escapes it. The cursor is set back to the arrow twice.
            Call wp_Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Add Enq Stage Click"
    ''' <summary>
    ''' Opens the parameter form as an MDI child of ow_Main, or reuses the open one. In both cases
    ''' it sets cboParaType to eUsrParent.LeadStage and puts focus on the name box.
    ''' </summary>
    Private Sub btnAddEnqStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEnqStage.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ' The type is set after Show, and again in the reuse branch, so a parameter form
                ' already open on another type is switched over as well.
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.LeadStage
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.LeadStage
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Refresh Enq Stage Click"
    Private Sub btnRefreshEnqStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEnqStage.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Calls wp_RefreshComboBox with argument 5; any error raised inside is shown by the
            ' Catch here.
            Call wp_RefreshComboBox(5)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "SEARCH COMBOS"
    ''' <summary>
    ''' Builds the list of text fields the user can search on, as an in-memory ID and label table,
    ''' and binds it to cboSearchText.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim lp_Table As New DataTable
        Dim lp_DR As DataRow

        Try
            ' Columns.Add with no type creates String columns, so each ID is stored as text such
            ' as "2", and SelectedValue returns that text.
            lp_Table.Columns.Add.ColumnName = "ID"
            lp_Table.Columns.Add.ColumnName = "SearchByText"

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 0
            lp_DR("SearchByText") = "(none)"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            ' Rows are not added in ID order (Address is 2 but comes before Contact Person, which
            ' is 1), because the sort below decides the display order.
            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 2
            lp_DR("SearchByText") = "Address"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 1
            lp_DR("SearchByText") = "Contact Person"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing


            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 3
            lp_DR("SearchByText") = "Telephone"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 4
            lp_DR("SearchByText") = "Mobile"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 5
            lp_DR("SearchByText") = "Email"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 6
            lp_DR("SearchByText") = "Website"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 7
            lp_DR("SearchByText") = "Reffered By"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 8
            lp_DR("SearchByText") = "Notes"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 9
            lp_DR("SearchByText") = "Attended By"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            ' Sorting the default view and copying it with ToTable gives a new table whose rows
            ' are in alphabetical label order. The IDs still match their labels.
            lp_Table.DefaultView.Sort = "SearchByText ASC"
            lp_Table = lp_Table.DefaultView.ToTable


            ' Editions 1, 4 and 7 pass ID 9 (Attended By) to gp_RemoveRow_SearchCombo. Editions 2
            ' and 3 pass 4, 6, 7 and 9 (Mobile, Website, Reffered By, Attended By). Any other
            ' edition keeps the full list.
            Select Case lg_Edition
                Case 1
                    gp_RemoveRow_SearchCombo(lp_Table, 9)

                Case 2
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 6)
                    gp_RemoveRow_SearchCombo(lp_Table, 7)
                    gp_RemoveRow_SearchCombo(lp_Table, 9)

                Case 3
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 6)
                    gp_RemoveRow_SearchCombo(lp_Table, 7)
                    gp_RemoveRow_SearchCombo(lp_Table, 9)

                Case 4
                    gp_RemoveRow_SearchCombo(lp_Table, 9)

                Case 7
                    gp_RemoveRow_SearchCombo(lp_Table, 9)
            End Select

            cboSearchText.DataSource = lp_Table
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' No entry is preselected, so the search box stays in whatever state it had until the
            ' user commits a choice and the handler below runs.
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the list of lookup fields for combo-based search, from ID 0 "(none)" to 9 "Closure".
    ''' Each ID from 1 to 9 matches a case in cboSearchCombo_SelectionChangeCommitted.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim lp_Table As New DataTable
        Dim lp_DR As DataRow
        Try
            lp_Table.Columns.Add.ColumnName = "ID"
            lp_Table.Columns.Add.ColumnName = "SearchByCombo"

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 0
            lp_DR("SearchByCombo") = "(none)"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing


            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 1
            lp_DR("SearchByCombo") = "Customer"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing


            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 2
            lp_DR("SearchByCombo") = "Customer Type"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 3
            lp_DR("SearchByCombo") = "Region"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 4
            lp_DR("SearchByCombo") = "Lead Type"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 5
            lp_DR("SearchByCombo") = "Source"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing


            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 6
            lp_DR("SearchByCombo") = "Priority"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 7
            lp_DR("SearchByCombo") = "Stage"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 8
            lp_DR("SearchByCombo") = "Assigned To"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_DR = lp_Table.NewRow
            lp_DR("ID") = 9
            lp_DR("SearchByCombo") = "Closure"
            lp_Table.Rows.Add(lp_DR)
            lp_DR = Nothing

            lp_Table.DefaultView.Sort = "SearchByCombo ASC"
            lp_Table = lp_Table.DefaultView.ToTable

            ' With edition 2, only (none), Source and Closure are left after IDs 1, 2, 3, 4, 6, 7
            ' and 8 are passed. Edition 3 also keeps Customer. Editions 4 and 7 pass 4 and 8, and
            ' edition 5 passes only 8. Edition 1 and any other value keep every row.
            Select Case lg_Edition
                Case 2
                    gp_RemoveRow_SearchCombo(lp_Table, 1)
                    gp_RemoveRow_SearchCombo(lp_Table, 2)
                    gp_RemoveRow_SearchCombo(lp_Table, 3)
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 6)
                    gp_RemoveRow_SearchCombo(lp_Table, 7)
                    gp_RemoveRow_SearchCombo(lp_Table, 8)

                Case 3
                    gp_RemoveRow_SearchCombo(lp_Table, 2)
                    gp_RemoveRow_SearchCombo(lp_Table, 3)
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 6)
                    gp_RemoveRow_SearchCombo(lp_Table, 7)
                    gp_RemoveRow_SearchCombo(lp_Table, 8)

                Case 4
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 8)

                Case 7
                    gp_RemoveRow_SearchCombo(lp_Table, 4)
                    gp_RemoveRow_SearchCombo(lp_Table, 8)

                Case 5
                    gp_RemoveRow_SearchCombo(lp_Table, 8)


            End Select

            cboSearchCombo.DataSource = lp_Table
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user pick, not when SelectedIndex is set in code,
    ''' so the -1 reset in wp_FillSearch_Text does not run this.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchText.SelectedValue
                ' Choosing (none) disables, greys and clears the value box. Any other field
                ' enables it and leaves its text as it was.
                Case 0 '* (none)
                    txtSearchValue.Enabled = False
                    txtSearchValue.BackColor = Color.WhiteSmoke
                    txtSearchValue.Text = ""
                Case Else
                    txtSearchValue.Enabled = True
                    txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs two passes over the same SelectedValue: first it sets whether cboSearchValue is
    ''' enabled, then it reloads that combo's data for IDs 1 to 9.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchCombo.SelectedValue
                ' For (none) the value combo is only disabled and deselected. Its old DataSource
                ' stays bound because no fill routine runs for 0.
                Case 0 '* (none)
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select

            ' Each case rebinds the shared cboSearchValue, so the last field chosen decides what
            ' that combo lists and which ID column it returns.
            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_CustomerName()
                Case 2
                    wp_FillSearch_CustomerType()
                Case 3
                    wp_FillSearch_Region()
                Case 4
                    wp_FillSearch_LeadType()
                Case 5
                    wp_FillSearch_Source()
                Case 6
                    wp_FillSearch_Priority()
                Case 7
                    wp_FillSearch_LeadStage()
                Case 8
                    wp_FillSearch_AssignedTo()
                Case 9
                    wp_FillSearch_Closure()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists the active sysChild entries under syspID 1 plus a made-up row, ID 0 "- OPEN -", all
    ''' sorted by name.
    ''' </summary>
    Private Sub wp_FillSearch_Closure()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_SQL As String

            ' ClsValueParser.BooleanValue(True) supplies the literal used for the active flag in
            ' this SQL.
            lp_SQL = "SELECT syscID,syscName FROM sysChild WHERE syspID= " & 1 & " AND syscIsActive = " & ClsValueParser.BooleanValue(True)

            lp_SQL += " UNION "

            ' UNION removes duplicates, so the constant row appears once however many sysChild
            ' rows there are. If sysChild has no rows at all, this branch returns nothing and the
            ' "- OPEN -" entry does not appear.
            lp_SQL += "SELECT 0 AS syscID, '- OPEN -' AS syscName FROM sysChild "

            ' The ORDER BY applies to the whole UNION, so "- OPEN -" is placed by name among the
            ' real entries.
            lp_SQL += "  ORDER BY syscName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(lp_SQL)
            cboSearchValue.ValueMember = "syscID"
            cboSearchValue.DisplayMember = "syscName"
            ' Binding alone can select the first row, so the index is reset to leave no value
            ' chosen until the user picks one.
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the value combo with active customers ordered by name, using cusID as the value.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_SQL As String

            lp_SQL = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(lp_SQL)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This query and the two below differ only in the usrpID used to filter usrChild: 1 here, 8 in
    ''' wp_FillSearch_Region and 10 in wp_FillSearch_LeadType.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_SQL As String
            lp_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(lp_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same usrChild query as the customer type list, filtered by usrpID 8 and bound with usrcID as
    ''' the value.
    ''' </summary>
    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_SQL As String
            lp_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(lp_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same usrChild query again, filtered by usrpID 10. As in the other fill routines,
    ''' SelectedIndex is set to -1 after binding.
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lp_SQL As String
            lp_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 10 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(lp_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
