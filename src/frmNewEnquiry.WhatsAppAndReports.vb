' Supports the lead-entry form in four ways. It fills the team drop-down from the database. It
' opens one shared WhatsApp dialog with a prefilled message for either the customer or an
' employee. It prints the Won Lead and Lead History reports for the selected lead, with header
' text picked by edition, team and paper type. It also lets the date-filter box be dragged. The
' procedures share form state: wl_enqID for the selected lead, wl_teamID for its team, the pRt*
' header fields filled by wp_SetReportTitle, the team table loaded by wp_Get_ReportTitle_Team and
' read by wp_Set_ReportTitle_Team, and ll_mloc, which carries the drag grab point from MouseDown
' to MouseMove.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel.Design

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills cboTeam with the active teams that the logged-in employee (gl_EmpID) either belongs to
    ''' through TeamEmployee or owns through Team.empID. Owned teams get " (Owner)" added to their
    ''' name. For example, a member of "Sales" who also owns "Sales" sees both "Sales" and "Sales
    ''' (Owner)", because UNION only drops rows that match in both columns.
    ''' </summary>
    Private Sub wp_Fill_My_team()

        Try
            Dim ls_sql As String = ""
            Dim ldt_team As New DataTable

            ls_sql = "SELECT t.tID,t.tName from Team t " &
                     "LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " &
                     "WHERE temp.empID=" & gl_EmpID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "
            ' The first query matches on team membership, and the query added below matches on
            ' ownership.
            ls_sql = ls_sql + " UNION "

            ls_sql = ls_sql + " select t.tID, t.tName + " & "' (Owner)'" & " " &
                              "FROM Team as t " &
                              "LEFT JOIN Employee AS emp ON emp.empID=t.empID " &
                              "where t.empID=" & gl_EmpID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ' When the flag is set, a "- NO TEAM -" row with tID 0 is added, so zero acts as the
            ' value for no team.
            If (wb_Title_Employee_ShowNoTeam) = True Then
                'Union For No Team
                ls_sql = ls_sql + " UNION "
                ls_sql = ls_sql + "SELECT 0 AS tID, " & "'- NO TEAM -'" & " AS tName "
            End If

            ' In a UNION query, this ORDER BY sorts the combined result, not just the last SELECT.
            ls_sql = ls_sql + " ORDER BY t.tName "

            ldt_team = clsDataStore.Access.FillStatement(ls_sql)

            cboTeam.DataSource = ldt_team
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            ' Binding the table would normally select its first row. Setting -1 leaves the combo
            ' empty until the user picks a team.
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the same member-or-owner team list as wp_Fill_My_team, but for the employee in
    ''' wl_Title_empID instead of the logged-in user. It binds to the same cboTeam, so whichever of
    ''' the two runs last decides the contents.
    ''' </summary>
    Private Sub wp_Fill_Coordinator_team()

        Try
            Dim ls_sql As String = ""
            Dim ldt_team As New DataTable

            ls_sql = "SELECT t.tID,t.tName from Team t " &
                     "LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " &
                     "WHERE temp.empID=" & wl_Title_empID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "
            ls_sql = ls_sql + " UNION "

            ls_sql = ls_sql + " select t.tID, t.tName + " & "' (Owner)'" & " " &
                              "FROM Team as t " &
                              "LEFT JOIN Employee AS emp ON emp.empID=t.empID " &
                              "where t.empID=" & wl_Title_empID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            If (wb_Title_Employee_ShowNoTeam) = True Then
                'Union For No Team
                ls_sql = ls_sql + " UNION "
                ls_sql = ls_sql + "SELECT 0 AS tID, " & "'- NO TEAM -'" & " AS tName "
            End If

            ls_sql = ls_sql + " ORDER BY t.tName "

            ldt_team = clsDataStore.Access.FillStatement(ls_sql)

            cboTeam.DataSource = ldt_team
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the product context menu only on a right click. The point is in grid coordinates, so
    ''' the menu appears where the user clicked inside grdProductDetail.
    ''' </summary>
    Private Sub grdProductDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdProductDetail.MouseDown
        Dim ll_X As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ll_X.X = e.X
                ll_X.Y = e.Y
                Me.ContextMenuProduct.Show(Me.grdProductDetail, ll_X)
                ll_X = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sends the lead details to the executive assigned in cboEmpAssignedTo. If no lead is
    ''' selected, it warns the user and puts an error marker on the lead grid instead of opening the
    ''' dialog.
    ''' </summary>
    Private Sub tsmiWhatsUpExecutive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWhatsUpExecutive.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = Nothing Then
                MsgBox("Please select a lead to send whatsapp", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrNewEnquiry.SetError(grdNewEnquiry, "Please select a lead to send whatsapp")
            Else
                Call wp_EmployeeWhatsApp(True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Guards on the same selected-lead check as the executive menu, then opens the customer
    ''' message.
    ''' </summary>
    Private Sub tsmiWhatsUpCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWhatsUpCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = Nothing Then
                MsgBox("Please select a lead to send whatsapp", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrNewEnquiry.SetError(grdNewEnquiry, "Please select a lead to send whatsapp")
            Else
                Call wp_CustomerWhatsApp()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds a thank-you message that quotes the lead number from txtEnquiryNo and ends with
    ''' ws_CP_MailSignature_Customer. It addresses the message to the name and mobile on the form.
    ''' CLng fails on empty or non-numeric text, and the Catch reports that failure.
    ''' </summary>
    Private Sub wp_CustomerWhatsApp()
        Me.Cursor = Cursors.WaitCursor
        Dim ll_ReferenceNo As Long
        Dim ls_Description As String
        Dim ls_Name As String
        Dim ls_Mobile As String
        Dim ls_Remarks As String
        Try
            ls_Remarks = ""
            ls_Mobile = ""
            ls_Name = ""

            ll_ReferenceNo = CLng(txtEnquiryNo.Text)
            ls_Mobile = txtMobileNo.Text
            ls_Name = txtName.Text

            ls_Remarks = "Thanks for your interest in our products & services.   " & _
                                "Your Reference No. is " & ll_ReferenceNo & ".   " & _
                                "We will attend you shortly." & ws_CP_MailSignature_Customer

            ' go_frmWhatsApp is shared. A new dialog is created and filled only when none exists.
            ' If one already exists, it is restored and focused, and the name, number and message
            ' built here are not passed to it.
            If IsNothing(go_frmWhatsApp) = True Then
                go_frmWhatsApp = New frmWhatsApp
                go_frmWhatsApp.WhatsAppName = ls_Name
                go_frmWhatsApp.WhatsAppMobile = ls_Mobile
                go_frmWhatsApp.WhatsAppMessage = ls_Remarks
                go_frmWhatsApp.p_CallingFrm = "Customer"
                ' A blank mobile number turns off SMS sending in the dialog.
                If (ls_Mobile) = "" Then
                    go_frmWhatsApp.pCanSendSMS = False
                Else
                    go_frmWhatsApp.pCanSendSMS = True
                End If
                go_frmWhatsApp.ShowDialog()
            Else
                go_frmWhatsApp.WindowState = FormWindowState.Normal
                go_frmWhatsApp.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up the name and mobile of an employee, then opens the shared dialog with a summary of
    ''' the lead. When Executive is True, the employee is the one assigned in cboEmpAssignedTo.
    ''' Otherwise it is the logged-in employee, ObjectForm.gl_EmpID.
    ''' </summary>
    Private Sub wp_EmployeeWhatsApp(ByVal Executive As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim ll_ReferenceNo As Long
        Dim ll_empId As Long
        Dim ls_Name As String
        Dim ls_Mobile As String
        Dim ls_Description As String
        Dim ls_Sql As String
        Dim ldt_data As New DataTable

        Try
            ls_Mobile = ""
            ls_Name = ""
            ll_ReferenceNo = CLng(txtEnquiryNo.Text)

            If (Executive) = True Then
                ll_empId = cboEmpAssignedTo.SelectedValue
            Else
                ll_empId = ObjectForm.gl_EmpID
            End If

            ' An id of zero counts as unassigned. The dialog then shows "- UNASSIGNED -" with no
            ' mobile, so SMS is off.
            If Not ll_empId = Nothing Then
                ls_Sql = "SELECT emp.empName , emp.empMobileNo " & _
                         "FROM  Employee emp  WHERE emp.empID = " & ll_empId
                ' Reads the first row returned for the employee id. Null name or mobile columns
                ' become empty strings, and an empty result raises an error that the Catch
                ' reports.
                ldt_data = clsDataStore.Access.FillStatement(ls_Sql)
                If IsDBNull(ldt_data.Rows(0)("empName")) Then
                    ls_Name = ""
                Else
                    ls_Name = ldt_data.Rows(0)("empName")
                End If
                If IsDBNull(ldt_data.Rows(0)("empMobileNo")) Then
                    ls_Mobile = ""
                Else
                    ls_Mobile = ldt_data.Rows(0)("empMobileNo")
                End If
            Else
                ls_Name = "- UNASSIGNED -"
                ls_Mobile = ""
            End If

            ' The lead number goes on its own line. The other fields follow on one line, separated
            ' by three spaces. For example: "Lead No.: 42", then "Name: X   Contact Person: Y
            ' ...".
            ls_Description = "Lead No.: " & ll_ReferenceNo & vbNewLine & _
                                    "Name: " & txtName.Text & "   " & _
                                    "Contact Person: " & txtContactPerson.Text & "   " & _
                                    "Address: " & txtAddress.Text & "   " & _
                                    "Telephone: " & txtTelNo.Text & "   " & _
                                    "Mobile: " & txtMobileNo.Text & "   " & _
                                    "Email ID: " & txtEmailId.Text & "   "

            ' Reuses the same create-or-restore pattern as the customer message, tagged "Employee"
            ' for the dialog.
            If IsNothing(go_frmWhatsApp) = True Then
                go_frmWhatsApp = New frmWhatsApp
                go_frmWhatsApp.WhatsAppName = ls_Name
                go_frmWhatsApp.WhatsAppMobile = ls_Mobile
                go_frmWhatsApp.WhatsAppMessage = ls_Description
                go_frmWhatsApp.p_CallingFrm = "Employee"
                If (ls_Mobile) = "" Then
                    go_frmWhatsApp.pCanSendSMS = False
                Else
                    go_frmWhatsApp.pCanSendSMS = True
                End If
                go_frmWhatsApp.ShowDialog()
            Else
                go_frmWhatsApp.WindowState = FormWindowState.Normal
                go_frmWhatsApp.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub txtRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRemarks.TextChanged
        Try
            ' Shows a characters-used counter. For example, 120 characters typed with MaxLength
            ' 500 displays "120/500".
            Me.lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiWonPlainPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWonPlainPaper.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_GetReport_Won_lead(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiWonLetterHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWonLetterHead.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_GetReport_Won_lead(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the Won Lead report for the selected lead in a modal report form. The .rpt file
    ''' depends on lg_Edition, and for edition 4 also on lg_LicenseType: 3 picks the SQL file,
    ''' anything else the Access file. An edition other than 4, 7 or 5 leaves ReportName unset. The
    ''' report form is disposed in Finally, which also runs after the Exit Try taken when no lead is
    ''' selected.
    ''' </summary>
    Private Sub wp_GetReport_Won_lead(ByVal IsPlanePaper As Boolean)
        Dim lfrm_Report As New frmReport
        Dim lf_IsProcCalled As Boolean
        Dim ls_Department As String
        Dim ls_Specification As String
        Dim ls_Notes As String
        Dim ls_Equality As String

        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = Nothing Then
                MsgBox("Please select the Lead to print.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            lfrm_Report.Title = "Won Lead"
            Select Case lg_Edition
                Case 4
                    If lg_LicenseType = 3 Then
                        lfrm_Report.ReportName = "Won_Lead_Pro_SQL.rpt"
                    Else
                        lfrm_Report.ReportName = "Won_Lead_Pro_Access.rpt"
                    End If

                Case 7
                    lfrm_Report.ReportName = "Won_Lead_Pre_SQL.rpt"

                Case 5
                    lfrm_Report.ReportName = "Won_Lead_Ent_SQL.rpt"
            End Select

            ' Only edition 5 uses per-team header text. The other editions go to the Else branch
            ' below and use the company-wide pRt* values.
            If lg_Edition = 5 Then
                ls_Equality = ""
                ls_Department = ""
                ls_Specification = ""
                ls_Notes = ""
                ' A lead without a team falls back to the company-wide header loaded by
                ' wp_SetReportTitle.
                If wl_teamID = Nothing Then
                    If IsPlanePaper = True Then
                        lfrm_Report.pRtName = pRtName
                        lfrm_Report.pRtAddress = pRtAddress
                        lfrm_Report.pRtContact = pRtContact
                        lfrm_Report.pRtTaxNo = pRtTaxNo
                    Else
                        lfrm_Report.pRtName = ""
                        lfrm_Report.pRtAddress = ""
                        lfrm_Report.pRtContact = ""
                        lfrm_Report.pRtTaxNo = ""
                    End If
                Else
                    ' Team header values come back ByRef. If the team is not in the loaded table,
                    ' the four strings stay "", so even a plain-paper print gets a blank header.
                    Call wp_Set_ReportTitle_Team(ls_Equality, ls_Department, ls_Specification, ls_Notes, lf_IsProcCalled)
                    ' Plain paper receives the header text. Letterhead receives empty strings, so
                    ' no header text is printed.
                    If IsPlanePaper = True Then
                        lfrm_Report.pRtName = ls_Equality
                        lfrm_Report.pRtAddress = ls_Department
                        lfrm_Report.pRtContact = ls_Specification
                        lfrm_Report.pRtTaxNo = ls_Notes
                    Else
                        lfrm_Report.pRtName = ""
                        lfrm_Report.pRtAddress = ""
                        lfrm_Report.pRtContact = ""
                        lfrm_Report.pRtTaxNo = ""
                    End If
                End If

            Else
                If IsPlanePaper = True Then
                    lfrm_Report.pRtName = pRtName
                    lfrm_Report.pRtAddress = pRtAddress
                    lfrm_Report.pRtContact = pRtContact
                    lfrm_Report.pRtTaxNo = pRtTaxNo
                Else
                    lfrm_Report.pRtName = ""
                    lfrm_Report.pRtAddress = ""
                    lfrm_Report.pRtContact = ""
                    lfrm_Report.pRtTaxNo = ""
                End If

            End If

            ' A Crystal record-selection formula limits the report to one lead. For example,
            ' wl_enqID 1234 gives "{Enquiry.enqID}=1234".
            lfrm_Report.SelectionFormula = "{Enquiry.enqID}=" & wl_enqID
            lfrm_Report.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lfrm_Report.Dispose()
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the company-wide report header from the SystemSettingsChild row whose sscID is 11.
    ''' Columns sscText1 to sscText4 go into pRtName, pRtAddress, pRtContact and pRtTaxNo, and null
    ''' columns become "". The report procedures read these fields, so this must run before a
    ''' plain-paper print without a team. If no row is found, the Catch reports the error and the
    ''' fields keep their previous values.
    ''' </summary>
    Private Sub wp_SetReportTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Sql As String
        Dim ldt_Settings As New DataTable
        Try
            ls_Sql = "SELECT sscText1, sscText2, sscText3, sscText4 " & _
                                "FROM SystemSettingsChild " & _
                                "WHERE sscID = " & 11
            ldt_Settings = clsDataStore.Access.FillStatement(ls_Sql)
            If IsDBNull(ldt_Settings.Rows(0)("sscText1")) = True Then
                pRtName = ""
            Else
                pRtName = ldt_Settings.Rows(0)("sscText1")
            End If
            If IsDBNull(ldt_Settings.Rows(0)("sscText2")) = True Then
                pRtAddress = ""
            Else
                pRtAddress = ldt_Settings.Rows(0)("sscText2")
            End If
            If IsDBNull(ldt_Settings.Rows(0)("sscText3")) = True Then
                pRtContact = ""
            Else
                pRtContact = ldt_Settings.Rows(0)("sscText3")
            End If
            If IsDBNull(ldt_Settings.Rows(0)("sscText4")) = True Then
                pRtTaxNo = ""
            Else
                pRtTaxNo = ldt_Settings.Rows(0)("sscText4")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Looks up wl_teamID in wodt_ReportTitle_Team and returns that team's four report header
    ''' columns through the ByRef strings, with null columns returned as "". If the team is not
    ''' found, the strings are left untouched and isCheckCpReportTitle is set to True. The table
    ''' must already be loaded by wp_Get_ReportTitle_Team, or the first access fails and the error
    ''' is shown in a message box.
    ''' </summary>
    Private Sub wp_Set_ReportTitle_Team(ByRef rtName As String, ByRef rtAddress As String, ByRef rtContact As String, ByRef rtTaxNo As String, ByRef isCheckCpReportTitle As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_DataRowVeiw As DataRow
        Dim llong_RowIndex As Long

        Try
            ' Rows.Find works only on a table with a primary key, so tID is set as the key before
            ' searching.
            wodt_ReportTitle_Team.PrimaryKey = New DataColumn() {wodt_ReportTitle_Team.Columns("tID")}
            ldt_DataRowVeiw = wodt_ReportTitle_Team.Rows.Find(wl_teamID)
            ' Find returns Nothing when the team is missing, and IndexOf(Nothing) returns -1. That
            ' is what selects the not-found branch below.
            llong_RowIndex = wodt_ReportTitle_Team.Rows.IndexOf(ldt_DataRowVeiw)

            If llong_RowIndex = -1 Then
                isCheckCpReportTitle = True
            ElseIf wodt_ReportTitle_Team.Rows.Count > 0 Then
                If IsDBNull(ldt_DataRowVeiw.Item("tReportName")) = True Then
                    rtName = ""
                Else
                    rtName = ldt_DataRowVeiw.Item("tReportName")
                End If
                If IsDBNull(ldt_DataRowVeiw.Item("tReportAddress")) = True Then
                    rtAddress = ""
                Else
                    rtAddress = ldt_DataRowVeiw.Item("tReportAddress")
                End If
                If IsDBNull(ldt_DataRowVeiw.Item("tReportContact")) = True Then
                    rtContact = ""
                Else
                    rtContact = ldt_DataRowVeiw.Item("tReportContact")
                End If
                If IsDBNull(ldt_DataRowVeiw.Item("tReportTaxNo")) = True Then
                    rtTaxNo = ""
                Else
                    rtTaxNo = ldt_DataRowVeiw.Item("tReportTaxNo")
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads every Team row, active or not, with all columns into wodt_ReportTitle_Team. This is
    ''' the lookup table that wp_Set_ReportTitle_Team searches by tID for report headers.
    ''' </summary>
    Private Sub wp_Get_ReportTitle_Team()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = ""

            ls_sql = "Select * FROM Team "

            wodt_ReportTitle_Team = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Prints the lead history with header text. The cursor is reset after the report closes.
    ''' </summary>
    Private Sub tsmiHistoryPlainPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHistoryPlainPaper.Click
        Try
            Call wp_GetReport_Lead_History(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Prints the lead history without header text, for letterhead paper.
    ''' </summary>
    Private Sub tsmiHistoryLetterHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHistoryLetterHead.Click
        Try
            Call wp_GetReport_Lead_History(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Follows the same steps as wp_GetReport_Won_lead, but a report file is set only for edition
    ''' 5. For any other edition, neither ReportName nor the header fields are assigned before the
    ''' report form opens. The form is disposed in Finally on every path.
    ''' </summary>
    Private Sub wp_GetReport_Lead_History(ByVal IsPlanePaper As Boolean)
        Dim lfrm_Report As New frmReport
        Dim lf_IsProcCalled As Boolean
        Dim ls_Department As String
        Dim ls_Specification As String
        Dim ls_Notes As String
        Dim ls_Equality As String

        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_enqID = Nothing Then
                MsgBox("Please select the Lead to print.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            lfrm_Report.Title = "Lead History"

            Select Case lg_Edition

                Case 5
                    lfrm_Report.ReportName = "Lead_History_Ent_SQL.rpt"
            End Select

            If lg_Edition = 5 Then
                ls_Equality = ""
                ls_Department = ""
                ls_Specification = ""
                ls_Notes = ""
                ' Uses the same team or company header choice and the same plain-paper versus
                ' letterhead blanking as the Won Lead report.
                If wl_teamID = Nothing Then
                    If IsPlanePaper = True Then
                        lfrm_Report.pRtName = pRtName
                        lfrm_Report.pRtAddress = pRtAddress
                        lfrm_Report.pRtContact = pRtContact
                        lfrm_Report.pRtTaxNo = pRtTaxNo
                    Else
                        lfrm_Report.pRtName = ""
                        lfrm_Report.pRtAddress = ""
                        lfrm_Report.pRtContact = ""
                        lfrm_Report.pRtTaxNo = ""
                    End If

                Else
                    Call wp_Set_ReportTitle_Team(ls_Equality, ls_Department, ls_Specification, ls_Notes, lf_IsProcCalled)
                    If IsPlanePaper = True Then
                        lfrm_Report.pRtName = ls_Equality
                        lfrm_Report.pRtAddress = ls_Department
                        lfrm_Report.pRtContact = ls_Specification
                        lfrm_Report.pRtTaxNo = ls_Notes
                    Else
                        lfrm_Report.pRtName = ""
                        lfrm_Report.pRtAddress = ""
                        lfrm_Report.pRtContact = ""
                        lfrm_Report.pRtTaxNo = ""
                    End If

                End If
            End If
            lfrm_Report.SelectionFormula = "{Enquiry.enqID}=" & wl_enqID
            lfrm_Report.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lfrm_Report.Dispose()
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Records where inside uegbDateFilter the left button went down. MouseMove uses this grab
    ''' point to drag the box.
    ''' </summary>
    Private Sub uegbDateFilter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbDateFilter.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When the left mouse is pressed, start the move.
            If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' While the left button is held, moves the box by the pointer's offset from the grab point.
    ''' For example, grabbed at (10,5) with the pointer now at (25,9), the box shifts by (15,4).
    ''' Once the box has moved, the pointer again sits at the grab point in box coordinates, so the
    ''' next move starts from zero offset.
    ''' </summary>
    Private Sub uegbDateFilter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbDateFilter.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
                With Me.uegbDateFilter
                    .Location = .Location + (e.Location - ll_mloc)
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnDateFilterSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateFilterSearch.Click
        Try
            ' Opens the quick-date menu 10 pixels right and 15 pixels down from the button's
            ' top-left corner.
            Me.cmsQuickDateQ.Show(Me.btnDateFilterSearch, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
