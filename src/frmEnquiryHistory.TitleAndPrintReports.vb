' Sets who the enquiry history is viewed for and prints the selected lead. The view target is held
' in four form fields (wl_Title_TeamID, ws_Title_TeamName, wl_Title_empID, ws_Title_empName). The
' default-title methods fill them, and the title dialogs overwrite them. After any accepted
' change, wp_Clear, wp_SetIcon and wp_Fill run in that order to reload the form. The report
' methods read wl_enqID and wl_TeamID together with the pRt* header values. The quick date menu
' items fill both date pickers and then hand off to wp_ShowCustomDateFilter.
Imports System.Drawing.Point
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ZipHelper
Imports Microsoft.Office.Interop
Imports IxdeTra




Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a default title for the adhoc view. The alphabetically first active adhoc team
    ''' reporting to gl_EmpID is preferred, and the first active adhoc employee is the fallback.
    ''' Setting one side zeroes and blanks the other, so at most one of team and employee is
    ''' selected. If both lookups return no row, the title fields keep their earlier values. Any
    ''' database error is shown in a message box and the method returns.
    ''' </summary>
    Private Sub wp_set_Adhoc_First_TeamOrEmployee()
        Try
            Dim lsql As String
            Dim ldt_employee As New DataTable
            Dim ldt_team As New DataTable
            Dim l_team_Count As Long
            Dim l_Emp_Count As Long

            ' GetSingleValue returns the scalar COUNT, and the result decides whether the team
            ' query is tried at all.
            lsql = "SELECT COUNT(*) from AdhocTeam WHERE attReportingTo_EmpID = " & gl_EmpID
            l_team_Count = clsDataStore.Access.GetSingleValue(lsql)
            lsql = Nothing

            lsql = "SELECT COUNT(*) from AdhocEmployee WHERE ateReportingTo_EmpID = " & gl_EmpID
            l_Emp_Count = clsDataStore.Access.GetSingleValue(lsql)
            lsql = Nothing



            ' The count includes inactive teams, so when every adhoc team is inactive this branch
            ' is still taken, the query finds no row, and the employee query below is used
            ' instead.
            If l_team_Count > 0 Then

                ' The WHERE tests a column of AdhocTeam, so teams with no matching adhoc row drop
                ' out even though the join is a LEFT JOIN. Only the manager's adhoc teams remain,
                ' and TOP 1 with ORDER BY tName picks the first by name.
                lsql = "SELECT top 1 t.tID,t.tName from Team t " & _
                "LEFT JOIN AdhocTeam att ON att.tID=t.tID " & _
                "WHERE att.attReportingTo_EmpID=" & gl_EmpID & " AND " & _
                "t.tIsActive= " & ClsValueParser.BooleanValue(True) & " " & _
                "ORDER BY t.tName "
                ldt_team = clsDataStore.Access.FillStatement(lsql)
                ' Choosing a team clears the employee fields so the title points at one target
                ' only.
                If ldt_team.Rows.Count > 0 Then
                    wl_Title_TeamID = ldt_team.Rows(0)("tID")
                    ws_Title_TeamName = ldt_team.Rows(0)("tName")
                    wl_Title_empID = 0
                    ws_Title_empName = ""
                End If
             
            End If
            ' When l_team_Count was 0, ldt_team is still the empty table created at the top of the
            ' method, so Rows.Count is 0 and the employee lookup runs.
            If ldt_team.Rows.Count = 0 Then
                ' This branch runs when no active adhoc team was found for the manager. The
                ' alphabetically first active adhoc employee is chosen, and the team is cleared.
                lsql = "SELECT Top 1 emp.empID, emp.empName from Employee emp " & _
                "LEFT JOIN AdhocEmployee ade ON ade.empID = emp.empID " & _
                " WHERE ade.ateReportingTo_EmpID= " & gl_EmpID & " And emp.empIsActive = " & ClsValueParser.BooleanValue(True) & " " & _
                "order by emp.empName "

                ldt_employee = clsDataStore.Access.FillStatement(lsql)
                ' With no active adhoc employee either, nothing is assigned and the previous title
                ' stays in place.
                If ldt_employee.Rows.Count > 0 Then
                    wl_Title_empID = ldt_employee.Rows(0)("empID")
                    ws_Title_empName = ldt_employee.Rows(0)("empName")
                    wl_Title_TeamID = 0
                    ws_Title_TeamName = ""
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the default title for the personal view. It counts the active teams the user belongs to
    ''' through TeamEmployee. The team id is -1 in both outcomes, and only the display name differs.
    ''' For example, membership in 2 active teams gives a count of 2 and the name " - ALL - ", while
    ''' 0 gives " - NO TEAM - ". The cursor is reset after the Try, so it returns to the arrow even
    ''' when the query fails.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ldt_Temp As New DataTable
        Dim lsql As String
        Dim l_Count As Long
        Me.Cursor = Cursors.WaitCursor

        Try

            lsql = " SELECT Count(t.tID) " & _
                    " from Team t" & _
                    " LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                    " WHERE temp.empID = " & gl_EmpID & " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            l_Count = clsDataStore.Access.GetSingleValue(lsql)

            If l_Count = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets the default title for the team view to the first active team, by name, whose Team.empID
    ''' is the current user, and clears the employee. When no row comes back, Rows(0) raises an
    ''' exception. The Catch then reports it, and the title fields stay as they were.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()

        Dim ldt_Temp As New DataTable
        Dim lsql As String

        Me.Cursor = Cursors.WaitCursor

        Try

            lsql = "SELECT Top 1 tID,tName from Team WHERE empID=" & gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                    " order by tName "
            ldt_Temp = clsDataStore.Access.FillStatement(lsql)
            wl_Title_TeamID = ldt_Temp.Rows(0)("tID")
            ws_Title_TeamName = ldt_Temp.Rows(0)("tName")
            wl_Title_empID = 0
            ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the title dialog that matches the edition and CallingFrm. Each dialog is seeded with
    ''' the current title values, and its values are copied back only when pIsOkAction is True. The
    ''' dialog is disposed whether or not the user accepted. Edition 5 offers four dialogs. Other
    ''' editions offer a dialog only for "Organization", and it works on the employee alone. Any
    ''' other CallingFrm value does nothing.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor

        Dim Lfrm As frmSetTitleAdhoc
        Dim lfrmMy As frmSetTitleMy
        Dim lfrmOrganization As frmSetTitleOrganization
        Dim lfrmTeam As frmSetTitleTeam
        Dim lfrmOrganization_Others As frmSetTitleOrganization_Others

        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    ' The personal dialog returns only the team. The employee title fields and the
                    ' show-no-team flag are left untouched here.
                    Case "My"
                        lfrmMy = New frmSetTitleMy
                        lfrmMy.pTeamID = wl_Title_TeamID
                        lfrmMy.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        lfrmMy.ShowDialog()
                        If lfrmMy.pIsOkAction = True Then
                            wl_Title_TeamID = lfrmMy.pTeamID
                            ws_Title_TeamName = lfrmMy.pTeamName

                            ' Clearing comes first so that wp_Fill reloads the grids for the newly
                            ' chosen title rather than adding to the old rows.
                            Call wp_Clear()
                            wp_SetIcon()
                            wp_Fill()

                        End If

                        lfrmMy.Dispose()
                        lfrmMy = Nothing

                    Case "Team"
                        lfrmTeam = New frmSetTitleTeam
                        lfrmTeam.pTeamID = wl_Title_TeamID
                        lfrmTeam.pEmpID = wl_Title_empID
                        lfrmTeam.ShowDialog()
                        If lfrmTeam.pIsOkAction = True Then
                            wl_Title_TeamID = lfrmTeam.pTeamID
                            ws_Title_TeamName = lfrmTeam.pTeamName
                            wl_Title_empID = lfrmTeam.pEmpID
                            ws_Title_empName = lfrmTeam.pEmpName
                            Call wp_Clear()
                            wp_SetIcon()
                            wp_Fill()

                        End If
                        lfrmTeam.Dispose()
                        lfrmTeam = Nothing

                    ' The adhoc dialog returns both team and employee, and both pairs are
                    ' overwritten even if one of them came back empty.
                    Case "Adhoc"
                        Lfrm = New frmSetTitleAdhoc
                        Lfrm.pTeamID = wl_Title_TeamID
                        Lfrm.pEmpID = wl_Title_empID
                        Lfrm.ShowDialog()
                        If Lfrm.pIsOkAction = True Then
                            wl_Title_empID = Lfrm.pEmpID
                            ws_Title_empName = Lfrm.pEmpName
                            wl_Title_TeamID = Lfrm.pTeamID
                            ws_Title_TeamName = Lfrm.pTeamName

                            Call wp_Clear()
                            wp_SetIcon()
                            wp_Fill()

                        End If

                        Lfrm.Dispose()
                        Lfrm = Nothing

                    ' Organization is the only dialog whose pEmpShowNoTeam value is read back into
                    ' wb_Title_Employee_ShowNoTeam. The personal view then passes that flag into
                    ' its own dialog.
                    Case "Organization"
                        lfrmOrganization = New frmSetTitleOrganization
                        lfrmOrganization.pTeamID = wl_Title_TeamID
                        lfrmOrganization.pEmpID = wl_Title_empID
                        lfrmOrganization.ShowDialog()
                        If lfrmOrganization.pIsOkAction = True Then
                            wl_Title_empID = lfrmOrganization.pEmpID
                            ws_Title_empName = lfrmOrganization.pEmpName
                            wb_Title_Employee_ShowNoTeam = lfrmOrganization.pEmpShowNoTeam
                            wl_Title_TeamID = lfrmOrganization.pTeamID
                            ws_Title_TeamName = lfrmOrganization.pTeamName
                            Call wp_Clear()
                            wp_SetIcon()
                            wp_Fill()

                        End If
                        lfrmOrganization.Dispose()
                        lfrmOrganization = Nothing
                End Select
            Else
                Select Case CallingFrm
                    Case "Organization"
                        ' This dialog carries no team, so wl_Title_TeamID and ws_Title_TeamName
                        ' keep their current values.
                        lfrmOrganization_Others = New frmSetTitleOrganization_Others
                        lfrmOrganization_Others.pEmpID = wl_Title_empID
                        lfrmOrganization_Others.ShowDialog()
                        If lfrmOrganization_Others.pIsOkAction = True Then
                            wl_Title_empID = lfrmOrganization_Others.pEmpID
                            ws_Title_empName = lfrmOrganization_Others.pEmpName
                            Call wp_Clear()
                            wp_SetIcon()
                            wp_Fill()
                        End If
                        lfrmOrganization_Others.Dispose()
                        lfrmOrganization_Others = Nothing
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Writes each tab caption as a label plus its grid's row count. For example, 3 rows in
    ''' grdFollowUp gives "Follow Up (3)". The Closure tab counts grdOrderProduct. If a tab key is
    ''' not found, the exception goes to the message box, and captions already written stay updated.
    ''' </summary>
    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            utcEnquiryHistory.Tabs("EQLeadContacts").Text = "Contacts (" & grdLeadContacts.RowCount & ")"
            utcEnquiryHistory.Tabs("EQProducts").Text = "Products (" & grdProductDetails.RowCount & ")"
            utcEnquiryHistory.Tabs("EQFollowupDetails").Text = "Follow Up (" & grdFollowUp.RowCount & ")"
            utcEnquiryHistory.Tabs("EQAttachment").Text = "Attachment (" & grdAttachment.RowCount & ")"

            utcEnquiryHistory.Tabs("EQAttachments").Text = "Attachment(S) (" & grdFTP.RowCount & ")"

            utcEnquiryHistory.Tabs("EQQuotation").Text = "Quotation (" & grdQuotation.RowCount & ")"
            utcEnquiryHistory.Tabs("EQRe-Assign").Text = "Re-Assign (" & grdReAssign.RowCount & ")"
            utcEnquiryHistory.Tabs("EQStatus").Text = "Closure (" & grdOrderProduct.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Plain paper passes True, which puts the header name, address, contact and tax number into
    ''' the report.
    ''' </summary>
    Private Sub tsmiWonPlainPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWonPlainPaper.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport_Won_lead(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Letterhead passes False, which sends empty header strings to the report.
    ''' </summary>
    Private Sub tsmiWonLetterHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWonLetterHead.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_GetReport_Won_lead(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds and shows the Won Lead report for the selected enquiry. The report file depends on
    ''' the edition. Edition 4 uses the SQL file when lg_LicenseType is 3 and the Access file
    ''' otherwise. Edition 7 and edition 5 each have their own file. Any other edition leaves
    ''' ReportName unset. Header values come from the form's pRt* values, except in edition 5 with a
    ''' nonzero wl_TeamID. There they come from wp_Set_ReportTitle_Team.
    ''' </summary>
    Private Sub wp_GetReport_Won_lead(ByVal IsPlanePaper As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmReport
        Dim lbo_Data_InTeam As Boolean

        Dim ws_Report_Title As String = ""

        Dim ws_TeamAddress As String = ""
        Dim ws_TeamContact As String = ""
        Dim ws_TeamTaxNo As String = ""


        Try
            ' An enqID of 0 means no lead is selected. Exit Try skips straight to the cursor
            ' reset, so no report form is shown.
            If wl_enqID = 0 Then
                MsgBox("Please select the Lead to print.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Exit Try
            End If
            frm.Title = "Won Lead"
            Select Case lg_Edition
                Case 4
                    If lg_LicenseType = 3 Then
                        frm.ReportName = "Won_Lead_Pro_SQL.rpt"
                    Else
                        frm.ReportName = "Won_Lead_Pro_Access.rpt"
                    End If
                Case 7
                    frm.ReportName = "Won_Lead_Pre_SQL.rpt"
                Case 5
                    frm.ReportName = "Won_Lead_Ent_SQL.rpt"
            End Select

            ' In edition 5, a zero wl_TeamID falls back to the form-level header, the same as the
            ' other editions. A nonzero team uses the strings filled by wp_Set_ReportTitle_Team
            ' instead.
            If lg_Edition = 5 Then
                ws_Report_Title = ""
                ws_TeamAddress = ""
                ws_TeamContact = ""
                ws_TeamTaxNo = ""

                If wl_TeamID = 0 Then
                    If IsPlanePaper = True Then
                        frm.pRtName = pRtName
                        frm.pRtAddress = pRtAddress
                        frm.pRtContact = pRtContact
                        frm.pRtTaxNo = pRtTaxNo
                    Else
                        frm.pRtName = ""
                        frm.pRtAddress = ""
                        frm.pRtContact = ""
                        frm.pRtTaxNo = ""
                    End If
                Else
                    Call wp_Set_ReportTitle_Team(ws_Report_Title, _
                                       ws_TeamAddress, _
                                         ws_TeamContact, _
                                         ws_TeamTaxNo, _
                                         lbo_Data_InTeam _
                                        )

                    If IsPlanePaper = True Then
                        frm.pRtName = ws_Report_Title
                        frm.pRtAddress = ws_TeamAddress
                        frm.pRtContact = ws_TeamContact
                        frm.pRtTaxNo = ws_TeamTaxNo
                    Else
                        frm.pRtName = ""
                        frm.pRtAddress = ""
                        frm.pRtContact = ""
                        frm.pRtTaxNo = ""
                    End If
                End If

            Else
                If IsPlanePaper = True Then
                    frm.pRtName = pRtName
                    frm.pRtAddress = pRtAddress
                    frm.pRtContact = pRtContact
                    frm.pRtTaxNo = pRtTaxNo
                Else
                    frm.pRtName = ""
                    frm.pRtAddress = ""
                    frm.pRtContact = ""
                    frm.pRtTaxNo = ""
                End If
            End If
            ' The selection formula limits the report to one enquiry. For example, wl_enqID 125
            ' gives "{Enquiry.enqID}=125".
            frm.SelectionFormula = "{Enquiry.enqID}=" & (wl_enqID)
            frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds and shows the Lead History report for the selected enquiry. Only edition 5 names a
    ''' report file and sets header fields. For other editions, ReportName and the pRt* values keep
    ''' whatever frmReport starts with. The team header follows the same wl_TeamID test as the Won
    ''' Lead report.
    ''' </summary>
    Private Sub wp_GetReport_Lead_History(ByVal IsPlanePaper As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmReport

        Dim ws_Report_Title As String = ""
        Dim lbo_Data_InTeam As Boolean
        Dim ws_TeamAddress As String = ""
        Dim ws_TeamContact As String = ""
        Dim ws_TeamTaxNo As String = ""

        Try
            If wl_enqID = 0 Then
                MsgBox("Please select the Lead to print.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                Exit Try
            End If
            frm.Title = "Lead History"
            Select Case lg_Edition

                Case 5
                    frm.ReportName = "Lead_History_Ent_SQL.rpt"

            End Select

            ' There is no Else branch, so outside edition 5 neither the plain-paper nor the
            ' letterhead choice changes the header.
            If lg_Edition = 5 Then
                ws_Report_Title = ""
                ws_TeamAddress = ""
                ws_TeamContact = ""
                ws_TeamTaxNo = ""

                If wl_TeamID = 0 Then
                    If IsPlanePaper = True Then
                        frm.pRtName = pRtName
                        frm.pRtAddress = pRtAddress
                        frm.pRtContact = pRtContact
                        frm.pRtTaxNo = pRtTaxNo
                    Else
                        frm.pRtName = ""
                        frm.pRtAddress = ""
                        frm.pRtContact = ""
                        frm.pRtTaxNo = ""
                    End If
                Else
                    Call wp_Set_ReportTitle_Team(ws_Report_Title, _
                                         ws_TeamAddress, _
                                         ws_TeamContact, _
                                         ws_TeamTaxNo, _
                                         lbo_Data_InTeam _
                                        )

                    If IsPlanePaper = True Then
                        frm.pRtName = ws_Report_Title
                        frm.pRtAddress = ws_TeamAddress
                        frm.pRtContact = ws_TeamContact
                        frm.pRtTaxNo = ws_TeamTaxNo
                    Else
                        frm.pRtName = ""
                        frm.pRtAddress = ""
                        frm.pRtContact = ""
                        frm.pRtTaxNo = ""
                    End If

                End If
            End If
            frm.SelectionFormula = "{Enquiry.enqID}=" & (wl_enqID)
            frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' These menu handlers set no wait cursor themselves, because wp_GetReport_Lead_History sets it
    ''' and resets it around the report.
    ''' </summary>
    Private Sub tsmiHistoryPlainPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHistoryPlainPaper.Click
        Try
            wp_GetReport_Lead_History(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiHistoryLetterHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHistoryLetterHead.Click
        Try
            wp_GetReport_Lead_History(False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Enables the print drop-down from the module rights of the current view. Each CallingFrm
    ''' value passes its own module number, and the add, modify and delete rights land in the form's
    ''' bw_* fields. When gl_ProfileID is -1, no rights are checked and the print button keeps its
    ''' current state. An unmatched CallingFrm leaves lbo_Print False, so printing is disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim lbo_Print As Boolean
        Try
            If gl_ProfileID <> -1 Then

                Select Case CallingFrm
                    Case "My"
                        wf_CheckModuleRights(41, bw_Add, bw_Modify, lbo_Print, bw_Delete)
                    Case "Team"
                        wf_CheckModuleRights(52, bw_Add, bw_Modify, lbo_Print, bw_Delete)
                    Case "Adhoc"
                        wf_CheckModuleRights(53, bw_Add, bw_Modify, lbo_Print, bw_Delete)
                    Case "Organization"
                        wf_CheckModuleRights(34, bw_Add, bw_Modify, lbo_Print, bw_Delete)
                End Select

                If lbo_Print = True Then
                    tsddbPrint.Enabled = True
                Else
                    tsddbPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Records where the left button went down inside the date-filter box. MouseMove uses this
    ''' point as the anchor for dragging.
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
    Private Sub uegbDateFilter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbDateFilter.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                With uegbDateFilter
                    ' e.Location is relative to the box, so the pointer's offset from the anchor
                    ' is the distance to move. For example, pressing at (10,10) and moving to
                    ' (15,12) shifts the box by (5,2). After that move the pointer is back at
                    ' (10,10) relative to the box, so the next move measures from the same anchor.
                    .Location += e.Location - CType(ll_mloc, Size)
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnDateFilterSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateFilterSearch.Click
        Try
            ' Opens the quick date menu 10 pixels right of and 15 pixels below the button's
            ' top-left corner.
            cmsQuickDateQ.Show(btnDateFilterSearch, 10, 15)
          
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the grids, runs the search with True, and labels the result "All Leads".
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click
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
    ''' <summary>
    ''' Fills the range with last week's dates from clsApp.DatePeriod, then shows the custom filter.
    ''' Both pickers are marked checked so that both ends of the range take part. The filter name is
    ''' blanked because this range is not a saved filter.
    ''' </summary>
    Private Sub tsmiPreWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_from As DateTime
            Dim dt_to As DateTime
            Call clsApp.DatePeriod.Previous.Week(dt_from, dt_to)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dt_from
            dtpToDate.Value = dt_to
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same steps as the previous-week item, with the range for the previous month.
    ''' </summary>
    Private Sub tsmiPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_from As DateTime
            Dim dt_to As DateTime

            Call clsApp.DatePeriod.Previous.Month(dt_from, dt_to)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dt_from
            dtpToDate.Value = dt_to
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same steps as the previous-week item, with the range for the previous year.
    ''' </summary>
    Private Sub tsmiPreYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreYear.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_from As DateTime
            Dim dt_to As DateTime

            Call clsApp.DatePeriod.Previous.Year(dt_from, dt_to)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dt_from
            dtpToDate.Value = dt_to
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same steps as the previous-week item, with the from and to values that
    ''' DatePeriod.Current.Today gives.
    ''' </summary>
    Private Sub tsmiCurToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurToday.Click
       
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt_from As DateTime
            Dim dt_to As DateTime
            Call clsApp.DatePeriod.Current.Today(dt_from, dt_to)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dt_from
            dtpToDate.Value = dt_to
            txtDateFilterName.Text = ""
            wp_ShowCustomDateFilter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
   
End Class
