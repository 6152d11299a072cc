' Shows a month-by-month summary of enquiries: how many were new, won, lost and cancelled, with
' their amounts, over a from/to month range and within the scope chosen by CallingFrm ("My",
' "Team" or "Organization"). On load the form checks the export right, fills the scope fields
' (employee and team IDs and names), then runs wp_Fill, which builds the SQL, binds the result to
' ugMonthlyReport and lets InitializeLayout add the column totals; styling and toolbar setup
' follow. The scope fields are shared state: wp_set_Title_onLoad and the title dialogs in
' tsptitle_Click write them, wp_Fill reads the IDs for its filters, and wp_SetIcon reads IDs and
' names for the title text. Period menu items move the two date pickers and refill, and Show
' refills from whatever the pickers hold. CallingFrm has to be set before the form loads, because
' rights, scope, title text and the close handler all branch on it, and any other value matches
' none of their cases.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Class frmMonthlyReport
    Implements IMaster
    ''' <summary>
    ''' Passed to wf_CheckModuleRights in wp_CheckRightsOnLoad and read right after it; anything but
    ''' True leaves the Excel export button, and with it the Ctrl+E shortcut, disabled.
    ''' </summary>
    Dim wb_Export As Boolean
    ''' <summary>
    ''' Backing store for CallingFrm; empty until the caller sets it.
    ''' </summary>
    Private ls_callingfrm As String
    ''' <summary>
    ''' Employee part of the scope: the logged-in employee for "My", 0 for all employees of the
    ''' chosen team, and -1 together with a team ID of -1 for the whole organization.
    ''' </summary>
    Dim wl_Title_empID As Long
    Dim ws_Title_empName As String
    ''' <summary>
    ''' Only carried to the "My" title dialog and back from the "Organization" one; no filter in
    ''' wp_Fill reads it.
    ''' </summary>
    Dim wb_Title_Employee_ShowNoTeam As Boolean
    ''' <summary>
    ''' Team part of the scope; -1 means no team filter in the "My" and "Organization" contexts, and
    ''' any other value is added to the query as a tID condition.
    ''' </summary>
    Dim wl_Title_TeamID As Long
    Dim ws_Title_TeamName As String
    ''' <summary>
    ''' Context key that every branch in the form selects on; the three handled values are "My",
    ''' "Team" and "Organization".
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            CallingFrm = ls_callingfrm
        End Get
        Set(ByVal Value As String)
            ls_callingfrm = Value
        End Set
    End Property
    ''' <summary>
    ''' The body sets nothing, so a call returns False, the Boolean default.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    ''' <summary>
    ''' The IMaster action members here have empty bodies; the form's data work runs through wp_Fill
    ''' instead.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it widens the pickers to whole months, builds a date
    ''' condition plus scope filters, derives status-date variants of it, joins four aggregate
    ''' queries with UNION ALL and binds the result. It reads the pickers and the scope fields and
    ''' writes nothing back, so callers set those first and then call it.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim lo_ConditionBulider As ClsConditionBuilder
        Dim ls_condn As String
        Dim ls_condnLost As String
        Dim ls_condnStatus As String
        Dim ls_basequery As String = ""
        Dim ls_Fromdate As String
        Dim ls_Todate As String

        Try
            ' The start is day 01 of the from-picker's month and the month number is not
            ' zero-padded, so picking the 15th of March in year Y gives "Y/3/01".
            ls_Fromdate = dtpFromMonth.Value.Year & "/" & dtpFromMonth.Value.Month & "/" & "01"
            ' The end is the last day of the to-picker's month; DaysInMonth follows leap years, so
            ' a February end gives day 29 in a leap year and 28 otherwise. With a June end, the
            ' range becomes Y/3/01 to Y/6/30.
            ls_Todate = dtpToMonth.Value.Year & "/" & dtpToMonth.Value.Month & "/" & DateTime.DaysInMonth(dtpToMonth.Value.Year, dtpToMonth.Value.Month)
            'lo_ConditionBulider For Enquiry Date Field
            lo_ConditionBulider = New ClsConditionBuilder
            ls_basequery = ""
            lo_ConditionBulider.BaseQuery = ls_basequery
            ' The Between bounds are the two strings built above; every scope filter added next is
            ' joined to this same builder, so they all end up in ls_condn.
            lo_ConditionBulider.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, _
                                      ClsConditionBuilder.DataType.DateType, ls_Fromdate, ls_Todate, True)

            ' Scope filters are only added when lg_Edition is 5; under any other edition only the
            ' date range applies, so all employees and teams are counted.
            Select Case lg_Edition
                Case 5 'Lite
                    Select Case CallingFrm
                        ' "My" always limits the query to the stored employee and adds a team
                        ' condition only when a team has been picked in the title dialog (anything
                        ' but -1).
                        Case "My"
                            lo_ConditionBulider.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)

                            If wl_Title_TeamID <> -1 Then
                                lo_ConditionBulider.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                      ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                            End If
                        ' "Team" always filters on the team; an employee ID of 0 stands for all of
                        ' the team's employees, and any other ID narrows the result to that one
                        ' employee inside the team.
                        Case "Team"
                            If wl_Title_empID = 0 Then
                                lo_ConditionBulider.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                      ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                            Else
                                lo_ConditionBulider.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                      ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                                lo_ConditionBulider.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                            End If

                        Case "Organization"
                            ' Both IDs at -1 is the organization-wide scope: the builder keeps
                            ' only the date range and no team or employee condition is added.
                            If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                                ls_basequery = ls_basequery
                            Else
                                ' Below the organization-wide case, the same 0-means-whole-team
                                ' rule as in "Team" decides whether the employee condition is
                                ' added next to the team one.
                                If wl_Title_empID = 0 Then
                                    lo_ConditionBulider.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                        ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                                Else
                                    lo_ConditionBulider.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                        ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
                                    lo_ConditionBulider.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                        ClsConditionBuilder.DataType.NumericType, wl_Title_empID, Nothing, True)
                                End If
                            End If
                    End Select
            End Select

            ' ls_condn holds the enquiry-date range plus the scope filter, and the New branch
            ' uses it. ls_condnStatus holds the same scope filter with the range applied to
            ' enqStatusDate, so a Won, Lost or Cancelled row is counted by its status date alone.
            ls_condn = lo_ConditionBulider.GetQuery
            ' The text swap works only because the builder's output names the field verbatim.
            ' "enqStatusDate" does not contain "enqDate", so no field is rewritten twice.
            ls_condnStatus = ls_condn.Replace("enqDate", "enqStatusDate")
            ' A builder yields one condition string, so a fresh instance is made for the
            ' status-date range instead of reusing this one.
            lo_ConditionBulider = Nothing

            'lo_ConditionBulider For Enquiry StatusDate Field
            lo_ConditionBulider = New ClsConditionBuilder
            ls_basequery = ""
            lo_ConditionBulider.BaseQuery = ls_basequery
            ' This condition carries only the status-date range; the scope filter reaches the
            ' status branches through ls_condnStatus.
            lo_ConditionBulider.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                                      ClsConditionBuilder.DataType.DateType, ls_Fromdate, ls_Todate, True)
            ' Despite its name, this range is ANDed into all three status branches, Won, Lost and
            ' Cancelled. Since ls_condnStatus already carries the same range on enqStatusDate, the
            ' extra copy selects the same rows.
            ls_condnLost = lo_ConditionBulider.GetQuery
            lo_ConditionBulider = Nothing

            ' The four inner SELECTs each give one row per year and month, with zeros in the
            ' columns they do not own. UNION ALL plus the outer SUM merges them into one row per
            ' month. A month with no activity in any branch has no row at all. Rows are ordered by
            ' year and then by month number. The output
            ' column names must match the designer band keys and the keys looked up in
            ' InitializeLayout and wp_SetGridInterface. ls_basequery is still empty while this
            ' expression is evaluated, so its appearances inside the string add nothing.
            ls_basequery = "" & _
                              "SELECT Left(" & ClsFieldParser.GetMonthname(ClsFieldParser.FormatDateField(ClsFieldParser.ConvertToString("Yr") & " +  '-'  +  " & ClsFieldParser.ConvertToString("Month") & " + '-' + " & ClsFieldParser.ConvertToString("date"), ClsFieldParser.dateformat.yyyyMMdd, "-"), True) & ",3) + " & "' '" & "+ Right(" & ClsFieldParser.ConvertToString("Yr") & " ,2) as [Month]," & _
                              "SUM([New Count]) AS [New Count],SUM([New Amount]) AS [New Amount] ," & _
                              "SUM([Won Count]) AS [Won Count],SUM([Won Amount])AS [Won Amount]," & _
                              "SUM([Lost Count]) AS [Lost Count],SUM([Lost Amount])AS [Lost Amount]," & _
                              "SUM([Cancelled Count]) AS [Cancelled Count] ,SUM([Cancelled Amount])AS [Cancelled Amount] " & _
                              " FROM " & _
                              " ( " & _
                              " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                              " COUNT(enqID) AS [New Count],SUM(enqAmount) AS [New Amount]," & _
                              " 0 AS [Won Count],0 AS [Won Amount],0 AS [Lost Count],0 AS [Lost Amount]," & _
                              " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                              " FROM Enquiry WHERE enqStatus_syscID <> -1 AND " & ls_condn & ls_basequery & _
                              " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                              " UNION ALL " & _
                              " SELECT 1 as date, Month(enqStatusDate) AS [Month], YEAR(enqStatusDate) as Yr, " & _
                              " 0 AS [New Count],0 AS [New Amount]," & _
                              " COUNT(enqID) AS [Won Count],SUM(enqBookedAmount) AS [Won Amount]," & _
                              " 0 AS [Lost Count],0 AS [Lost Amount],0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                              " FROM Enquiry WHERE enqStatus_syscID = 1 AND " & ls_condnStatus & " AND " & ls_condnLost & ls_basequery & _
                              " GROUP BY Month(enqStatusDate),YEAR(enqStatusDate)" & _
                              " UNION ALL " & _
                              " SELECT 1 as date, Month(enqStatusDate) AS [Month], YEAR(enqStatusDate) as Yr, " & _
                              " 0 AS [New Count],0 AS [New Amount],0 AS [Won Count],0 AS [Won Amount]," & _
                              " COUNT(enqID) AS [Lost Count],SUM(enqAmount)AS [Lost Amount]," & _
                              " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                              " FROM Enquiry WHERE enqStatus_syscID = 2 AND " & ls_condnStatus & " AND " & ls_condnLost & ls_basequery & _
                              " GROUP BY Month(enqStatusDate),YEAR(enqStatusDate)" & _
                              " UNION ALL " & _
                              " SELECT 1 as date, Month(enqStatusDate) AS [Month], YEAR(enqStatusDate) as Yr, " & _
                              " 0 AS [New Count],0 AS [New Amount],0 AS [Won Count],0 AS [Won Amount]," & _
                              " 0 AS [Lost Count],0 AS [Lost Amount]," & _
                              " COUNT(enqID) AS [Cancelled Count], SUM(enqAmount) AS [Cancelled Amount]" & _
                              " FROM Enquiry WHERE enqStatus_syscID = 3 AND " & ls_condnStatus & " AND " & ls_condnLost & ls_basequery & _
                              " GROUP BY Month(enqStatusDate),YEAR(enqStatusDate)" & _
                              " )a GROUP BY yr,[Month],date ORDER BY yr, a.[Month]"
            ' In the query, New counts enquiries with any status ID but -1 and sums enqAmount; Won
            ' (status 1) sums enqBookedAmount, while Lost (2) and Cancelled (3) sum enqAmount. The
            ' Month label is Left(...,3) of what GetMonthname returns for the date built from Yr,
            ' Month and the constant column date (day 1), then a space and the last two digits of
            ' Yr. Binding is the last statement, so if the query throws, the grid keeps its
            ' previous rows.
            ugMonthlyReport.DataSource = clsDataStore.Access.FillStatement(ls_basequery)
        Catch ex As Exception
            ' Errors are only shown to the user; the caller carries on as if the fill had
            ' finished.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
    ''' <summary>
    ''' Adjusts the period menu for edition 5 only: the week, today and all items are hidden, and
    ''' the four financial-year items are enabled only when FinancialYear.IsEnable reports True.
    ''' Other editions keep the designer's menu state.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition

                Case 5
                    tsmiPreWeek.Visible = False
                    tsmiCurToday.Visible = False
                    tsmiCurWeek.Visible = False
                    tsmiNextWeek.Visible = False
                    tsmiAll.Visible = False
                    Dim lo_FinancialYear As New clsApp.DatePeriod.FinancialYear
                    Dim IsEnable As Boolean
                    IsEnable = lo_FinancialYear.IsEnable
                    ' Only the flag is needed, so the instance is dropped as soon as it has been
                    ' read.
                    lo_FinancialYear = Nothing

                    If IsEnable Then
                        tsmiFinancialYear.Enabled = True
                        tsmiFinanPrevious.Enabled = True
                        tsmiFinanNext.Enabled = True
                        tsmiFinanCurrent.Enabled = True
                    Else
                        tsmiFinancialYear.Enabled = False
                        tsmiFinanPrevious.Enabled = False
                        tsmiFinanNext.Enabled = False
                        tsmiFinanCurrent.Enabled = False
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reset after the Try block, so the arrow cursor comes back even when an error was shown,
        ' since the Catch swallows it.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets the window title on every client-size change, maximizing included. With a CallingFrm
    ''' outside the three cases, ls_title stays empty and gp_SetFormTitle receives that empty
    ''' string.
    ''' </summary>
    Private Sub frmMonthlyReport_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim ls_title As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    ls_title = "My Monthly Report"
                Case "Team"
                    ls_title = "Team Monthly Report"
                Case "Organization"
                    ls_title = "Organization Monthly Report"
            End Select
            gp_SetFormTitle(Me, ls_title)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmMonthlyReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Each context has its own module-level reference, so only the one matching this
            ' instance is cleared and forms open for the other contexts are not affected.
            Select Case CallingFrm
                Case "My"
                    objfrmMonthlyReport_My = Nothing
                Case "Team"
                    objfrmMonthlyReport_Team = Nothing
                Case "Organization"
                    objfrmMonthlyReport_Org = Nothing
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the Escape key and the Close button; Close raises FormClosed, which clears the
    ''' matching reference.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Escape asks before closing. Ctrl+D opens the filter drop-down and Ctrl+E exports, each only
    ''' when its toolbar item is both enabled and visible, so the export right from
    ''' wp_CheckRightsOnLoad also blocks the shortcut.
    ''' </summary>
    Private Sub frmMonthlyReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim res As Long
        Try
            If e.KeyValue = Keys.Escape Then
                res = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + vbYesNo, "QuotationTracker")
                If res = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' KeyData carries every modifier held down, so Ctrl+Shift+E matches neither case
                ' and does nothing.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.D
                        If tsddbFilter.Enabled And tsddbFilter.Visible Then
                            tsddbFilter.ShowDropDown()
                        End If
                    Case Keys.Control Or Keys.E
                        If tsbExportToExcel.Enabled And tsbExportToExcel.Visible Then
                            wp_ExportToExcel()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the scope fields must be set before wp_Fill reads them,
    ''' wp_SetGridInterface looks up the bound "Month" column so it must follow the fill, and
    ''' wp_SetIcon needs the names set by wp_set_Title_onLoad.
    ''' </summary>
    Private Sub frmMonthlyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            Me.Text = String.Empty
            wp_CheckRightsOnLoad()
            wp_set_Title_onLoad()
            wp_Fill()
            wp_SetGridInterface()
            wp_SetControlEdition()
            wp_SetIcon()
            ' Set after binding so these two grid options hold for the data already loaded; row
            ' filtering is switched off and row summaries are allowed.
            Me.ugMonthlyReport.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
            Me.ugMonthlyReport.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Refills with the current picker values and scope; editing the pickers alone does not touch
    ''' the grid.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' wp_ExportToExcel sets and resets the cursor itself as well; this handler's reset runs after
    ''' it returns.
    ''' </summary>
    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the grid to an .xls file under a fixed temp folder and opens it. The name comes from
    ''' the current short date and long time with "/" and ":" changed to "_", so a time of 14:05:09
    ''' becomes "14_05_09". Other culture-specific separators are left as they are.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Date As String
            Dim ls_FileName As String
            Dim ls_Name As String
            Dim ls_Time As String
            Dim ls_AppTempPath As String

            ' An empty grid exits quietly; the cursor is reset here because Exit Sub skips the
            ' reset at the end of the method.
            If ugMonthlyReport.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            ls_Date = DateTime.Now.ToShortDateString
            ls_Time = DateTime.Now.ToLongTimeString
            ls_Name = "Monthly Report"

            ls_Date = ls_Date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")
            ls_AppTempPath = "C:\Temp\QuotationTracker"

            ' CreateDirectory also creates any missing parent folders, so a missing parent folder
            ' is no problem.
            If Not System.IO.Directory.Exists(ls_AppTempPath) Then
                System.IO.Directory.CreateDirectory(ls_AppTempPath.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If

            ls_FileName = ls_AppTempPath & "\QT_" & ls_Name & "_" & ls_Date & "_" & ls_Time & ".xls"
            ' The exporter writes the grid's rows to the file; after the confirmation box,
            ' wp_OpenExcelDoc hands the file to the shell.
            ugeeMonthlyReport.Export(ugMonthlyReport, ls_FileName)
            MsgBox("Data exported to Excel ! Filename: " & ls_FileName, MsgBoxStyle.Information, "QuotationTracker")
            wp_OpenExcelDoc(ls_FileName)
            ls_Date = Nothing
            ls_Time = Nothing
            ls_FileName = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs when the grid lays out a newly bound source. Clearing first stops totals from piling up
    ''' across refills, and the eight Sum totals are added in a fixed order, because the bold
    ''' settings below address them by index 0 to 7. A column key missing from the query makes
    ''' Columns.Item throw, so the totals after it are never added.
    ''' </summary>
    Private Sub ugMonthlyReport_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ugMonthlyReport.InitializeLayout
        Try
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries.Clear()
            With ugMonthlyReport.DisplayLayout.Bands(0)
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("New Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("New Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Won Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Won Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Lost Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Lost Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Cancelled Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns.Item("Cancelled Amount"))
            End With
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(1).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(2).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(3).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(4).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(5).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(6).Appearance.FontData.Bold = DefaultableBoolean.True
            Me.ugMonthlyReport.DisplayLayout.Bands(0).Summaries(7).Appearance.FontData.Bold = DefaultableBoolean.True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Moves both pickers to the span from DatePeriod.Current.Month without refilling; the grid
    ''' changes only when a fill runs.
    ''' </summary>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Current.Month(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same as the current-month item but with the previous month's span, and again without a
    ''' refill.
    ''' </summary>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Previous.Month(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQuaterly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiHalfYearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiYearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As DateTime
        Dim ldt_ToDate As DateTime
        Try
            Me.dtpFromMonth.Value = ldt_FromDate
            Me.dtpToMonth.Value = ldt_ToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the period menu cmsMonthlyReport just inside the button's top-left corner; its items
    ''' set the pickers and most of them refill.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim loc As Point 'Declare a variable for the context menu location

            'create an instance of the location point variable
            loc = New Point()

            'assign the location point its x and y co-ordinates
            loc.X = 2
            loc.Y = 2

            'Show the context menu passing the parent the button and the point
            Me.cmsMonthlyReport.Show(Me.btnDates, loc)
            loc = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' UseShellExecute lets the shell open the file with whatever program is registered for .xls;
    ''' when none is registered, Process.Start throws and the message box reports it.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim ls_openfile As New Process
            Dim pinfo As New System.Diagnostics.ProcessStartInfo
            pinfo.FileName = File
            pinfo.UseShellExecute = True
            pinfo.WindowStyle = ProcessWindowStyle.Maximized
            ls_openfile.StartInfo = pinfo
            System.Diagnostics.Process.Start(pinfo)
            ls_openfile.Dispose()
            pinfo = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the toolbar icon, tooltip and two-line title for the current context from the scope
    ''' fields, so it must run after any change to them. Combinations not matched by a branch leave
    ''' the previous title text in place.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    Me.tspIcon.Image = My.Resources.MyMenu2018
                    Me.tspIcon.ToolTipText = "My"
                    Me.tsptitle.Text = "My Monthly Report" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                Case "Team"
                    Me.tspIcon.Image = My.Resources.Team2022
                    Me.tspIcon.ToolTipText = "Team"
                    ' Compared with a Long, Nothing is 0, so these tests mean "not zero". For team
                    ' 7 and employee 0 the title reads "<team> (All Employees)"; with employee 12
                    ' the second If runs last and shows "<employee> (<team>)" instead.
                    If wl_Title_TeamID <> Nothing Then
                        Me.tsptitle.Text = "Team Monthly Report" & vbNewLine & ws_Title_TeamName & " (" & "All Employees" & ")"
                    End If
                    If wl_Title_empID <> Nothing Then
                        Me.tsptitle.Text = "Team Monthly Report" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    End If
                Case "Organization"
                    Me.tspIcon.Image = My.Resources.OrgMenu2018a
                    Me.tspIcon.ToolTipText = "Organization"
                    ' For example, team -1 with employee -1 gives " - ALL - ", team 7 with
                    ' employee 0 names the team, and team 7 with employee 12 names the employee.
                    ' Team -1 with employee 12 matches no branch.
                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        Me.tsptitle.Text = "Organization Monthly Report" & vbNewLine & " - ALL - "
                    ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                        Me.tsptitle.Text = "Organization Monthly Report" & vbNewLine & ws_Title_TeamName & " (" & "All Employees" & ")"
                    ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                        Me.tsptitle.Text = "Organization Monthly Report" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' A profile ID of -1 skips the check, leaving the export button as the designer set it.
    ''' Otherwise each context passes its own module number, and the export button follows the
    ''' result.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_query As String
        Try
            If gl_ProfileID <> -1 Then
                Select Case CallingFrm
                    Case "My"
                        wf_CheckModuleRights(59, wb_Export)
                    Case "Team"
                        wf_CheckModuleRights(60, wb_Export)
                    Case "Organization"
                        wf_CheckModuleRights(61, wb_Export)
                End Select

                ' Anything but True disables export; the ElseIf covers the rest, so the button
                ' always ends in a known state here.
                If wb_Export <> True Then
                    Me.tsbExportToExcel.Enabled = False
                ElseIf wb_Export = True Then
                    Me.tsbExportToExcel.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Applies fixed colours, borders, fonts and row height to the grid. Only the last setting
    ''' depends on the data: it needs the "Month" column, so this must run after wp_Fill has bound a
    ''' result. If that column is missing, the earlier settings stay applied and the error is shown.
    ''' </summary>
    Private Sub wp_SetGridInterface()
        Me.Cursor = Cursors.WaitCursor
        Try

            With Me.ugMonthlyReport.DisplayLayout
                'Set the Grid Appearance
                .Appearance.BorderColor = Color.FromArgb(90, 90, 90)
                .Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

                'Customize Group By Box Appearance
                .GroupByBox.Appearance.BackColor = Color.White
                .GroupByBox.Appearance.BorderColor = Color.FromArgb(224, 224, 224)
                .GroupByBox.BandLabelAppearance.BackColor = Color.Silver
                .GroupByBox.PromptAppearance.BackColor = Color.White
                .GroupByBox.PromptAppearance.BackColor2 = Color.Empty
                .GroupByBox.PromptAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .GroupByBox.PromptAppearance.ForeColor = Color.FromArgb(77, 77, 77)

            End With

            'Customize Override Grid

            'SelectedRowAppearance
            Me.ugMonthlyReport.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(90, 90, 90)

            'SelectedCellAppearance
            Me.ugMonthlyReport.DisplayLayout.Override.SelectedCellAppearance.BackColor = Color.FromArgb(240, 244, 244)

            'ActiveRowAppearance
            With Me.ugMonthlyReport.DisplayLayout.Override
                .ActiveRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .ActiveRowAppearance.ForeColor = Color.Black
                'BorderStyleCell
                .BorderStyleCell = UIElementBorderStyle.Solid
                'BorderStyleRow
                .BorderStyleRow = UIElementBorderStyle.Solid
                'BorderStyle Header
                .BorderStyleHeader = UIElementBorderStyle.Solid

                'CellAppearance
                .CellAppearance.BorderColor = Color.FromArgb(224, 224, 224)

                'GroupByRowAppearance
                .GroupByRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .GroupByRowAppearance.BackColor2 = Color.Empty
                .GroupByRowAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Default
                .GroupByRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .GroupByRowAppearance.BorderColor = Color.Silver
                .GroupByRowAppearance.ForeColor = Color.FromArgb(77, 77, 77)

                'Column Header Appearance
                .HeaderAppearance.BackColor = Color.White
                .HeaderAppearance.BackColor2 = Color.White
                .HeaderAppearance.BorderColor = Color.Silver
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .HeaderAppearance.FontData.SizeInPoints = 10
                .HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .HeaderAppearance.ForeColor = Color.FromArgb(77, 77, 77)

                .HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista

                'Rows Appearance
                .RowAppearance.BorderColor = Color.FromArgb(224, 224, 224)
                .RowAppearance.FontData.SizeInPoints = 10
                .RowAppearance.ForeColor = Color.FromArgb(77, 77, 77)

                ' Set on band 0, which is the only band the flat result table produces.
                .Bands(0).Override.DefaultRowHeight = 22

                .Bands(0).Override.SummaryFooterAppearance.FontData.SizeInPoints = 10
                .Bands(0).Override.SummaryFooterAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .Bands(0).Override.SummaryValueAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .Bands(0).Override.SummaryValueAppearance.TextHAlign = HAlign.Right

                .Bands(0).Columns.Item("Month").CellAppearance.TextHAlign = HAlign.Center

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The custom renderers are assigned after InitializeComponent, because the tool strip and
    ''' context menu do not exist before it runs.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        Me.tsMonthlyReport.Renderer = New ClsToolbarRenderer
        Me.cmsMonthlyReport.Renderer = New ClsToolbarRenderer

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Sets the pickers to the previous week and refills. wp_Fill widens any span to whole months,
    ''' so a week from the 28th of one month to the 3rd of the next reports both full months.
    ''' </summary>
    Private Sub tsmiPreWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Previous.Week(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous month: both pickers fall in one month, so the result has at most one row.
    ''' </summary>
    Private Sub tsmiPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Previous.Month(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous year: the span from DatePeriod is widened to whole months and grouped into one row
    ''' per active month.
    ''' </summary>
    Private Sub tsmiPreYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Previous.Year(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Today's span is widened by wp_Fill to the whole current month. In edition 5 this item is
    ''' hidden.
    ''' </summary>
    Private Sub tsmiCurToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Current.Today(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Like the other week items, this covers every month the week touches.
    ''' </summary>
    Private Sub tsmiCurWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Current.Week(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The same span as the current-month item in the context menu, but this item also refills.
    ''' </summary>
    Private Sub tsmiCurMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Current.Month(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' At most one row per month of the span returned, and months without any activity are left
    ''' out.
    ''' </summary>
    Private Sub tsmiCurYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCurYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Current.Year(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Future spans go through the same query; with no new enquiries or status changes in those
    ''' months, the grid is empty.
    ''' </summary>
    Private Sub tsmiNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Next.Week(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next month, then a refill; the rounding to whole months works as in the other period items.
    ''' </summary>
    Private Sub tsmiNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Next.Month(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next year's span, then a refill through wp_Fill.
    ''' </summary>
    Private Sub tsmiNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            clsApp.DatePeriod.Next.Year(ldt_From, ldt_To)
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The financial-year items build a FinancialYear instance, read its span and refill. In
    ''' edition 5 they can only be clicked when IsEnable was True in wp_SetControlEdition.
    ''' </summary>
    Private Sub tsmiFinanPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            Dim lo_FinancialYear As New clsApp.DatePeriod.FinancialYear
            lo_FinancialYear.Previous(ldt_From, ldt_To)
            lo_FinancialYear = Nothing
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The current financial-year span; as with the other items, the pickers drive the query only
    ''' through their year and month.
    ''' </summary>
    Private Sub tsmiFinanCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            Dim lo_FinancialYear As New clsApp.DatePeriod.FinancialYear
            lo_FinancialYear.Current(ldt_From, ldt_To)
            lo_FinancialYear = Nothing
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The next financial-year span, then a refill.
    ''' </summary>
    Private Sub tsmiFinanNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFinanNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_From As DateTime
        Dim ldt_To As DateTime
        Try
            Dim lo_FinancialYear As New clsApp.DatePeriod.FinancialYear
            lo_FinancialYear.Next(ldt_From, ldt_To)
            lo_FinancialYear = Nothing
            Me.dtpFromMonth.Value = ldt_From
            Me.dtpToMonth.Value = ldt_To
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Leaves the pickers untouched and refills with their current values; the query still limits
    ''' itself to that month range.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only moves the totals between the top of the band and hidden; InitializeLayout still defines
    ''' them either way.
    ''' </summary>
    Private Sub chkEnableGrandSummary_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableGrandSummary.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If chkEnableGrandSummary.Checked Then
                Me.ugMonthlyReport.DisplayLayout.Bands(0).Override.SummaryDisplayArea = SummaryDisplayAreas.Top
            Else
                Me.ugMonthlyReport.DisplayLayout.Bands(0).Override.SummaryDisplayArea = SummaryDisplayAreas.None
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Seeds the scope fields for the context. "My" uses the logged-in employee with no team
    ''' filter, labelled " - ALL - ". "Team" takes the user's first active team with all employees.
    ''' "Organization" sets both IDs to -1 for no filter and leaves both names empty.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    wl_Title_empID = gl_EmpID
                    ws_Title_empName = gs_EmployeeName
                    wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                    wl_Title_TeamID = -1
                    ws_Title_TeamName = " - ALL - "

                Case "Team"
                    wp_set_Team_FirstTeam()
                Case "Organization"
                    wl_Title_TeamID = -1
                    wl_Title_empID = -1
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the active teams linked to the logged-in employee. Both branches leave the team ID at
    ''' -1, so the filter is the same either way and only the label differs: " - NO TEAM - " for
    ''' zero teams and " - ALL - " otherwise.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ll_TeamCount As Long
        Dim dt As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = " SELECT Count(t.tID) " & _
                                     " from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                                     " WHERE temp.empID = " & gl_EmpID & " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            ll_TeamCount = clsDataStore.Access.GetSingleValue(ls_Query)
            If ll_TeamCount = 0 Then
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
    ''' Picks the active team with the first tName, among teams whose empID is the logged-in
    ''' employee, and sets employee 0 for all of its members. When the query returns no row, Rows(0)
    ''' throws and is reported, and the fields keep their earlier values, 0 on first load.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim dt As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = "SELECT Top 1 tID,tName from Team WHERE empID=" & gl_EmpID _
                & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " order by tName "
            dt = clsDataStore.Access.FillStatement(ls_Query)
            wl_Title_TeamID = dt.Rows(0)("tID")
            ws_Title_TeamName = dt.Rows(0)("tName")
            wl_Title_empID = 0
            ws_Title_empName = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clicking the title in edition 5 opens the scope dialog for the context, seeded with the
    ''' current IDs. Only on OK are the returned values copied back, then the title is redrawn and
    ''' the grid refilled. The "My" dialog returns only a team, the "Team" one a team and an
    ''' employee, and the "Organization" one also the show-no-team flag.
    ''' </summary>
    Private Sub tsptitle_Click(sender As System.Object, e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        Dim lo_frmMyTile As New frmSetTitleMy
                        lo_frmMyTile.pTeamID = wl_Title_TeamID
                        lo_frmMyTile.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        lo_frmMyTile.ShowDialog()
                        If lo_frmMyTile.pIsOkAction Then
                            wl_Title_TeamID = lo_frmMyTile.pTeamID
                            ws_Title_TeamName = lo_frmMyTile.pTeamName
                            Me.wp_SetIcon()
                            Me.wp_Fill()
                        End If
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' disposed here, after its properties have been read.
                        lo_frmMyTile.Dispose()
                        lo_frmMyTile = Nothing
                    Case "Team"
                        Dim lo_frmTeamTile As New frmSetTitleTeam
                        lo_frmTeamTile.pTeamID = wl_Title_TeamID
                        lo_frmTeamTile.pEmpID = wl_Title_empID
                        lo_frmTeamTile.ShowDialog()
                        If lo_frmTeamTile.pIsOkAction Then
                            wl_Title_TeamID = lo_frmTeamTile.pTeamID
                            ws_Title_TeamName = lo_frmTeamTile.pTeamName
                            wl_Title_empID = lo_frmTeamTile.pEmpID
                            ws_Title_empName = lo_frmTeamTile.pEmpName
                            Me.wp_SetIcon()
                            Me.wp_Fill()
                        End If
                        lo_frmTeamTile.Dispose()
                        lo_frmTeamTile = Nothing

                    Case "Organization"
                        Dim lo_frmOrganizationTile As New frmSetTitleOrganization
                        lo_frmOrganizationTile.pTeamID = wl_Title_TeamID
                        lo_frmOrganizationTile.pEmpID = wl_Title_empID
                        lo_frmOrganizationTile.ShowDialog()
                        If lo_frmOrganizationTile.pIsOkAction Then
                            wl_Title_empID = lo_frmOrganizationTile.pEmpID
                            ws_Title_empName = lo_frmOrganizationTile.pEmpName
                            wb_Title_Employee_ShowNoTeam = lo_frmOrganizationTile.pEmpShowNoTeam
                            wl_Title_TeamID = lo_frmOrganizationTile.pTeamID
                            ws_Title_TeamName = lo_frmOrganizationTile.pTeamName
                            Me.wp_SetIcon()
                            Me.wp_Fill()
                        End If
                        lo_frmOrganizationTile.Dispose()
                        lo_frmOrganizationTile = Nothing
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
