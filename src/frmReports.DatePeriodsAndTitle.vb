Imports Microsoft.Win32
Imports System.Data
Imports System
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' The custom renderers are assigned after InitializeComponent because the toolstrip and
        ' the quick-dates context menu exist only once the designer code has run.
        TlStrip.Renderer = New ClsToolbarRenderer
        Cmsquickdates.Renderer = New ClsToolbarRenderer
    End Sub

#Region "Events"

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
    End Sub

    ''' <summary>
    ''' Toggles the custom search group box rather than only showing it, so clicking the menu item a
    ''' second time hides the box again; btncusClose_Click is the other way to hide it.
    ''' </summary>
    Private Sub tsmiCustom_Click(sender As Object, e As EventArgs) Handles tsmiCustom.Click
        Cursor = Cursors.WaitCursor
        Try
            uegbSearchBox.Visible = Not uegbSearchBox.Visible
            If uegbSearchBox.Visible = True Then
                uegbSearchBox.Expanded = True
                ' The box is placed relative to the toolstrip's right edge, so it follows the
                ' toolstrip's size. For example, a toolstrip whose Right is 1000 and Top is 0 puts
                ' the box at (400, 10).
                uegbSearchBox.Location = New System.Drawing.Point(Me.TlStrip.Right - 600, Me.TlStrip.Top + 10)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block rather than inside it, so it returns to the
        ' arrow whether or not an exception was caught.
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tvReports_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tvReports.KeyPress
        Cursor = Cursors.WaitCursor
        Try
            ' Keys.Return has the value 13, the carriage-return character, so only the Enter key
            ' in the report tree runs the report; every other key passes through with just a brief
            ' wait cursor.
            If Asc(e.KeyChar) = Keys.Return Then
                wp_ShowReport()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub lblFilteredBy_MouseDown(sender As Object, e As MouseEventArgs) Handles lblFilteredBy.MouseDown
    End Sub

    Private Sub tsmiPreWeek_Click(sender As Object, e As EventArgs) Handles tsmiPreWeek.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            ' The previous-week helper is handed both locals, and the range is read back from them
            ' once it returns. Every quick-date handler below follows this same pattern and
            ' differs only in which period routine it calls.
            clsApp.DatePeriod.Previous.Week(ld_FromDate, ld_ToDate)
            ' Both pickers are ticked before their values are set, so the report sees an active
            ' lower and upper bound even if the user had unticked either one.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            ' The report runs straight away, so picking a quick date both sets the range and
            ' refreshes the results in one click.
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiPreMonth_Click(sender As Object, e As EventArgs) Handles tsmiPreMonth.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Previous.Month(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiPreYear_Click(sender As Object, e As EventArgs) Handles tsmiPreYear.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Previous.Year(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCurToday_Click(sender As Object, e As EventArgs) Handles tsmiCurToday.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Current.Today(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCurWeek_Click(sender As Object, e As EventArgs) Handles tsmiCurWeek.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            clsApp.DatePeriod.Current.Week(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCurMonth_Click(sender As Object, e As EventArgs) Handles tsmiCurMonth.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Current.Month(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCurYear_Click(sender As Object, e As EventArgs) Handles tsmiCurYear.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Current.Year(ld_FromDate, ld_ToDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiNextWeek_Click(sender As Object, e As EventArgs) Handles tsmiNextWeek.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Next.Week(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiNextMonth_Click(sender As Object, e As EventArgs) Handles tsmiNextMonth.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Next.Month(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiNextYear_Click(sender As Object, e As EventArgs) Handles tsmiNextYear.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            clsApp.DatePeriod.Next.Year(ld_FromDate, ld_ToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiFinanPrevious_Click(sender As Object, e As EventArgs) Handles tsmiFinanPrevious.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            ' Unlike the calendar periods, the financial-year helpers are instance methods, so a
            ' new FinancialYear object is created for each call and discarded when the With block
            ' ends.
            With New clsApp.DatePeriod.FinancialYear
                .Previous(ld_FromDate, ld_ToDate)
            End With
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiFinanCureent_Click(sender As Object, e As EventArgs) Handles tsmiFinanCureent.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear
                .Current(ld_FromDate, ld_ToDate)
            End With
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiFinanNext_Click(sender As Object, e As EventArgs) Handles tsmiFinanNext.Click
        Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear
                .Next(ld_FromDate, ld_ToDate)
            End With
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
            Me.dtpFromDate.Value = ld_FromDate
            Me.dtpToDate.Value = ld_ToDate
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the search box; the dates and filters it holds are left as they are for the next
    ''' time it is shown.
    ''' </summary>
    Private Sub btncusClose_Click(sender As Object, e As EventArgs) Handles btncusClose.Click
        Try
            uegbSearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmReports_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Cursor = Cursors.WaitCursor
        Try
            ' Scrolls the form back to the top once it first appears, so the toolstrip and heading
            ' are visible even if layout during loading moved the scroll position.
            Me.VerticalScroll.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub lblFilteredBy_Click(sender As Object, e As EventArgs) Handles lblFilteredBy.Click
    End Sub

    Private Sub tsbZoom_Click(sender As Object, e As EventArgs) Handles tsbZoom.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Zoom()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the current grid contents in a separate maximized MDI child window that reuses the
    ''' heading text, the grid's DataTable and the Excel-export permission. The child window is
    ''' assigned to the shared go_frmZoomDetails reference before the row check, so the reference is
    ''' replaced even when the grid is empty and nothing is shown.
    ''' </summary>
    Private Sub wp_Zoom()
        Try
            go_frmZoomDetails = New frmZoomDetails
            With ultragrdReports
                If .Rows.Count = 0 Then
                    MsgBox("No records found", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
                End If
                go_frmZoomDetails.pTitle = lblHeading.Text
                ' The grid's DataSource is cast straight to DataTable, so the zoom view gets the
                ' same table object the grid is bound to rather than a filtered view of it.
                go_frmZoomDetails.pData = CType(.DataSource, DataTable)
                ' The zoom window can export to Excel only when this form's export button is
                ' enabled, so export permission carries over into the zoom view.
                go_frmZoomDetails.pCanExportToExcel = tsbExportToExcel.Enabled
                go_frmZoomDetails.MdiParent = ow_Main
                go_frmZoomDetails.WindowState = FormWindowState.Maximized
                go_frmZoomDetails.Focus()
                go_frmZoomDetails.Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the title's employee and team fields according to which screen opened the report, held
    ''' in CallingFrm. In the XL edition it handles five caller names and can look up teams;
    ''' otherwise it handles only "My" and "Organization" and sets only the employee fields. Any
    ''' other caller name leaves all title fields unchanged.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Dim ls_CallingFrm As String
        Cursor = Cursors.WaitCursor
        Try

            If lg_Edition = eEditions.Edition_XL Then
                ls_CallingFrm = CallingFrm
                Select Case ls_CallingFrm
                    Case "My"
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName

                        ' In the "My" case, the team is set to -1 with the " - ALL - " label, so
                        ' -1 is the team ID paired with the all-teams caption.
                        wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam

                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "

                    Case "Coordinator"
                        ' The first coordinated employee is chosen before the team lookup, so
                        ' wp_Set_Team_by_EmmployeeID runs after the title employee fields have
                        ' been updated.
                        wp_set_Coordinator_FirstEmployee()
                        wp_Set_Team_by_EmmployeeID()
                    Case "Team"
                        wp_set_Team_FirstTeam()
                    Case "Adhoc"
                        wp_set_Adhoc_First_TeamOrEmployee()
                    Case "Organization"

                        ' For the organization-wide view, both IDs are -1 and the name fields are
                        ' not touched, so whatever names were there before remain.
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1
                End Select
            Else
                Select Case CallingFrm
                    Case "My"
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName
                    Case "Organization"

                        wl_Title_empID = -1
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Picks a default for an ad-hoc report: the alphabetically first active ad-hoc team that
    ''' reports to the current user or, when there is no such team, the first active ad-hoc
    ''' employee. Whichever side is chosen, the other side is cleared to ID 0 and an empty name. If
    ''' the chosen query returns no rows, all title fields keep their earlier values.
    ''' </summary>
    Private Sub wp_set_Adhoc_First_TeamOrEmployee()
        Dim ll_TnECount As Long
        Dim ll_ECount As Long
        Dim dt_TE As New DataTable
        Dim dt_E As New DataTable

        Dim strSql As String
        Try
            ' The current employee ID is concatenated into the SQL text as a number; the same
            ' approach is used in every query below.
            strSql = "SELECT COUNT(*) from AdhocTeam WHERE attReportingTo_EmpID = " & gl_EmpID
            ll_TnECount = CLng(clsDataStore.Access.GetSingleValue(strSql))
            strSql = Nothing

            strSql = "SELECT COUNT(*) from AdhocEmployee WHERE ateReportingTo_EmpID = " & gl_EmpID
            ll_ECount = CLng(clsDataStore.Access.GetSingleValue(strSql))
            strSql = Nothing

            ' Only the ad-hoc team count decides the branch. For example, with 2 ad-hoc teams and
            ' 5 ad-hoc employees, the team branch runs and no employee is picked; the employee
            ' query runs only when the team count is 0.
            If ll_TnECount > 0 Then
                ' A WHERE condition on the joined AdhocTeam column drops the rows with no match,
                ' so this LEFT JOIN returns only teams that have an ad-hoc reporting link to the
                ' current user. TOP 1 with ORDER BY tName then gives the alphabetically first one.
                strSql = "SELECT top 1 t.tID,t.tName from Team t LEFT JOIN AdhocTeam att ON att.tID=t.tID" & _
                   " WHERE att.attReportingTo_EmpID=" & gl_EmpID & _
                   " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & _
                   " ORDER BY t.tName "

                dt_TE = clsDataStore.Access.FillStatement(strSql)

                If dt_TE.Rows.Count > 0 Then
                    wl_Title_TeamID = CLng(dt_TE.Rows(0).Item("tID"))
                    ws_Title_TeamName = CStr(dt_TE.Rows(0).Item("tName"))

                    wl_Title_empID = 0
                    ws_Title_empName = ""
                End If
            Else
                strSql = "SELECT Top 1 emp.empID, emp.empName from Employee emp" & _
                         " LEFT JOIN AdhocEmployee ade ON ade.empID = emp.empID " & _
                         " WHERE ade.ateReportingTo_EmpID= " & gl_EmpID & _
                         " And emp.empIsActive = " & ClsValueParser.BooleanValue(True) & _
                         " order by emp.empName "

                dt_E = clsDataStore.Access.FillStatement(strSql)

                If dt_E.Rows.Count > 0 Then
                    wl_Title_empID = CLng(dt_E.Rows(0).Item("empID"))
                    ws_Title_empName = CStr(dt_E.Rows(0).Item("empName"))

                    wl_Title_TeamID = 0
                    ws_Title_TeamName = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the active teams the current user belongs to, and uses the result only to choose the
    ''' title caption. The team ID is -1 in both branches; the label is " - NO TEAM - " when the
    ''' count is 0 and " - ALL - " otherwise.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ll_TECount As Long
        Dim strSql As String
        Dim dt_Team As New DataTable
        Cursor = Cursors.WaitCursor
        Try

            ' As with the ad-hoc queries, the WHERE condition on temp.empID turns this LEFT JOIN
            ' into a match on membership, so only teams that list the current user are counted.
            strSql = " SELECT Count(t.tID) " & _
                   " from Team t" & _
                   " LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                   " WHERE temp.empID = " & gl_EmpID & _
                   " And t.tIsActive = " & ClsValueParser.BooleanValue(True)

            ll_TECount = CLng(clsDataStore.Access.GetSingleValue(strSql))

            If ll_TECount = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Takes the alphabetically first active employee who is coordinated by the current user and
    ''' has lead assignment enabled, and copies that employee's ID, name and show-no-team flag into
    ''' the title fields.
    ''' </summary>
    Private Sub wp_set_Coordinator_FirstEmployee()
        Dim dt_E As New DataTable
        Dim strSql As String
        Cursor = Cursors.WaitCursor
        Try

            strSql = "SELECT Top 1 empID,empName,empShowNoTeam from Employee" & _
                      " WHERE empCoordinator_empID=" & gl_EmpID & _
                      " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
                      " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & _
                      " order by empName "

            dt_E = clsDataStore.Access.FillStatement(strSql)

            ' If no employee matches, Rows(0) raises an IndexOutOfRangeException; the Catch then
            ' shows its message and the title fields keep their earlier values.
            wl_Title_empID = CLng(dt_E.Rows(0).Item("empID"))
            ws_Title_empName = CStr(dt_E.Rows(0).Item("empName"))
            wb_Title_Employee_ShowNoTeam = CBool(dt_E.Rows(0).Item("empShowNoTeam"))


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Selects the alphabetically first active team whose empID column equals the current user,
    ''' makes it the title team and clears the employee to ID 0 with an empty name. If there is no
    ''' such team, Rows(0) throws, and the catch shows the error while leaving the fields unchanged.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim dt_Team As New DataTable
        Dim strSql As String
        Cursor = Cursors.WaitCursor
        Try
            strSql = "SELECT Top 1 tID,tName from Team" & _
                       " WHERE empID=" & gl_EmpID & _
                       " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                       " order by tName "

            dt_Team = clsDataStore.Access.FillStatement(strSql)
            wl_Title_TeamID = CLng(dt_Team.Rows(0).Item("tID"))
            ws_Title_TeamName = CStr(dt_Team.Rows(0).Item("tName"))

            wl_Title_empID = 0
            ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
