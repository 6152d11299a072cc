' Builds a team dashboard of month-to-date quotation figures for one selected team. On load it
' picks the logged-in employee's alphabetically first active team, then wp_Fill runs the count,
' amount, discount and tax queries and redraws the charts; refresh and choosing another team in a
' dialog both call wp_Fill again. The team ID and name fields are shared state that every query
' filters on, so they must be set before any fill runs. Label captions such as
' lblRevenueChart.Text also act as mode state: wp_Fill reads them to decide which chart variant to
' redraw. Each shown fill step catches its own exceptions and reports them in a message box.
Partial Public Class frmDash_Team
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Revenue chart that the fill methods bind to; the daily method replaces its DataSource on
    ''' every call and clears it again when the month's total is zero.
    ''' </summary>
    Private WithEvents chtRevenue As Infragistics.Win.UltraWinChart.UltraChart

#Region "Variables"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Builds one placeholder row per day from the 1st of the current month to today with Amount 0,
    ''' overlays the selected team's summed net amounts per day, tags the first and last rows with
    ''' the month abbreviation, and binds the table to the chart. Days with no quotations stay at 0,
    ''' so the axis shows every day of the month so far.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart_Daily()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Setting the caption matters beyond display, because wp_Fill reads this text on later
            ' refreshes to decide to redraw the daily chart.
            lblRevenueChart.Text = "Daily ..."
            ' Automatic range and label layout let the axes follow the daily values and the
            ' varying number of day rows.
            Me.chtRevenue.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            Me.chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            Dim lo_Condition As New ClsConditionBuilder
            Dim ldt_Data As New DataTable
            Dim ldt_Effort As New DataTable

            ldt_Data.Columns.Add("Day", GetType(String))
            ldt_Data.Columns.Add("Amount", GetType(Double))
            ' The period is month to date: the start is always day 1 of the current month and the
            ' end is today.
            Dim ldt_StartDate As New Date(Now.Year, Now.Month, 1)
            Dim ldt_EndDate As Date = Today.Date
            Dim ldt_CurDate As Date = ldt_StartDate
            Dim li_DayDS As Integer = ldt_StartDate.Date.Day
            Dim li_DayDE As Integer = ldt_EndDate.Date.Day
            Dim li_Month As Integer = ldt_StartDate.Month
            Dim li_Day As Integer
            Dim li_DayD As Integer
            ' Because the start day is always 1, the loop runs once per day up to today; on the
            ' 4th it makes four rows for days 1 to 4. The li_DayD > 1 guard keeps the first pass
            ' on the start date and advances one day on each later pass.
            For li_DayD = li_DayDS To li_DayDE
                If li_DayD > 1 Then
                    ldt_CurDate = ldt_CurDate.AddDays(1)
                End If
                li_Day = ldt_CurDate.Day
                Dim ldr_NewRow As DataRow
                ldr_NewRow = ldt_Data.NewRow
                ' The integer day is stored into a String column so it can be matched with the
                ' text that DATENAME returns in the query below.
                ldr_NewRow.Item("Day") = li_Day
                ldr_NewRow.Item("Amount") = 0
                ldt_Data.Rows.Add(ldr_NewRow)
                ldr_NewRow = Nothing
            Next

            Dim ls_SQL As String
            ' DATENAME(DAY, qhDate) returns the day of the month as text, which lines up with the
            ' string Day column of the placeholder table.
            ls_SQL = " SELECT DATENAME(DAY,qhDate) as [Day], Sum(qhNetAmount) AS [Amount] FROM QuotationHeader "
            lo_Condition.BaseQuery = ls_SQL

            lo_Condition.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            lo_Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_StartDate, ldt_EndDate, True)
            ls_SQL = lo_Condition.GetQuery
            ' GROUP BY is appended after GetQuery so it follows the WHERE clause the condition
            ' builder adds for team and date range.
            ls_SQL &= " GROUP BY qhDate "
            ldt_Effort = clsDataStore.Access.FillStatement(ls_SQL)
            ' Each result row is matched to the placeholder row with the same day text, and its
            ' amount is copied over; unmatched placeholder days keep their 0.
            For Each ldr_MonData As DataRow In ldt_Effort.Rows
                For Each ldr_EffData As DataRow In ldt_Data.Rows
                    If ldr_EffData.Item("Day") = ldr_MonData.Item("Day") Then
                        ldr_EffData.Item("Amount") = ldr_MonData.Item("Amount")
                    End If
                Next
            Next
            Dim li_Cntr As Integer = 0
            For Each ldr_TaxData As DataRow In ldt_Data.Rows
                ' Only the first and last rows get a suffix: a space and the first three letters
                ' of the full month name from MonthName. On the 1st of the month there is one row,
                ' and it gets the suffix once.
                If li_Cntr = 0 Or li_Cntr = ldt_Data.Rows.Count - 1 Then
                    ldr_TaxData.Item("Day") = ldr_TaxData.Item("Day") & " " & MonthName(li_Month, False).Substring(0, 3)
                End If
                ldr_TaxData = Nothing
                li_Cntr = li_Cntr + 1
            Next
            chtRevenue.DataSource = ldt_Data
            chtRevenue.DataBind()

            Dim ll_total As Long
            ' Compute sums the Amount column over all rows; the empty filter string means no row
            ' filter. A zero total unbinds the chart, so a month with no quotations shows no
            ' plotted data.
            ll_total = ldt_Data.Compute("SUM(Amount)", "")
            If ll_total = 0 Then
                chtRevenue.DataSource = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so it returns to the arrow even after an error
        ' has been reported.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation, and the form is closed through wp_Close only when the user
    ''' answers Yes.
    ''' </summary>
    Private Sub frmDash_Team_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                Dim ll_Response As Long

                ll_Response = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")

                If ll_Response = MsgBoxResult.Yes Then
                    Me.wp_Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the figure labels before the queries fill them, so a failed query leaves a label
    ''' blank rather than showing designer text.
    ''' </summary>
    Private Sub frmDash_Team_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            lblNewLeads.Text = ""
            lblOpenLeads.Text = ""
            lblWonLeads.Text = ""
            lblLostLeads.Text = ""
            lblCancelLeads.Text = ""
            lblTaxAmount.Text = ""
            lblDiscountAmount.Text = ""
            lblQuotCount.Text = ""

            ' "MMM yyyy" gives the abbreviated month name and the four-digit year of today.
            lblCurrMonth.Text = Format(Today.Date, "MMM yyyy")
            ' Order matters: the team must be chosen before the title is set and before wp_Fill
            ' runs, since both read wl_Title_TeamID.
            wp_set_Title_onLoad()
            wp_setTitle()
            wp_FormatGrid()
            wp_Fill()
            wp_CheckViewRights()
            wp_HideControls()

            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Hides two tabs by key; an unknown key would throw and be reported in the message box.
    ''' </summary>
    Private Sub wp_HideControls()
        Me.Cursor = Cursors.WaitCursor
        Try
            utcTeamDashboard.Tabs("tbConversions").Visible = False
            utcTeamDashboard.Tabs("tbClosure").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Leaves the cursor reset to the called method, which sets it back to the arrow when it
    ''' finishes.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try


            wp_set_Team_FirstTeam()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_set_Team_FirstTeam()
        Dim ldt_Team As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String

            ' Selects the alphabetically first active team owned by the logged-in employee. The
            ' values are concatenated directly into the SQL text. When no row comes back, the team
            ' ID and name keep whatever values they already had.
            ls_sql = "SELECT Top 1 tID,tName from Team" & " WHERE empID=" & ObjectForm.gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " order by tName "
            ldt_Team = clsDataStore.Access.FillStatement(ls_sql)
            If ldt_Team.Rows.Count > 0 Then
                wl_Title_TeamID = ldt_Team.Rows(0)("tID")
                ws_Title_TeamName = ldt_Team.Rows(0)("tName")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The caption is updated only for a nonzero team ID; with no team chosen, the label keeps its
    ''' current text.
    ''' </summary>
    Private Sub wp_setTitle()
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not wl_Title_TeamID = 0 Then
                lblTitleTeam.Text = "Team : " & ws_Title_TeamName
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Central refresh used by load, the refresh picture and the team dialog. The quotation,
    ''' discount and tax figures, the product pie and the monthly revenue chart are always rebuilt.
    ''' Other charts depend on the current label captions.
    ''' </summary>
    Public Sub wp_Fill()
        Try

            wp_Fill_Quotation()
            wp_Fill_GridTopPerformer()
            wp_Fill_RevenueChart_Monthly()
            Dim ls_CurrLead As String = lblPchartLead.Text
            Select Case ls_CurrLead
                Case "Products ..."
                Case "Region ...", "Lead Type ...", "Source ...", "Priority ...", "Stage ..."
            End Select
            wp_Fill_DiscountAmount()
            wp_Fill_TaxAmount()
            ' The quotation pie drawn depends on the caption last set for it; a caption outside
            ' the three cases redraws none of the three.
            Dim ls_CurrQuotation As String = lblPchartQuotation.Text
            Select Case ls_CurrQuotation
                Case "Quotation Type ..."
                    wp_Fill_Piechart_QuotType()
                Case "Brand ..."
                    wp_Fill_Piechart_Brand()
                Case "Customer ..."
                    wp_Fill_Piechart_Customer()
            End Select
            wp_Fill_Piechart_Product()

            ' The monthly revenue chart was already drawn above without condition; when the
            ' caption says "Daily ...", the daily chart is built afterwards and replaces its
            ' binding.
            Dim ls_CurrRev As String = lblRevenueChart.Text

            Select Case ls_CurrRev
                Case "Monthly ..."
                    wp_Fill_RevenueChart_Monthly()
                Case "Daily ..."
                    wp_Fill_RevenueChart_Daily()

            End Select


            Dim ls_CurrClosure As String = lblPchartClosure.Text
            Select Case ls_CurrClosure
                Case "Closure ..."
                Case "Won ...", "Lost ...", "Cancel ..."
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the team picker modally with the current team and the employee selector hidden. The
    ''' new team is copied back, and the dashboard retitled and refilled, only when the dialog
    ''' reports an OK action. The dialog is disposed either way.
    ''' </summary>
    Private Sub lblTitleTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTitleTeam.Click
        Try
            Dim lo_Form As New frmSetTitleTeam

            lo_Form.pTeamID = wl_Title_TeamID
            lo_Form.pEmployee_IsVisible = False
            lo_Form.ShowDialog()

            If lo_Form.pIsOkAction Then
                wl_Title_TeamID = lo_Form.pTeamID
                ws_Title_TeamName = lo_Form.pTeamName
                wp_setTitle()
                wp_Fill()
            End If
            lo_Form.Dispose()
            lo_Form = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Runs two scalar queries over the current month for the selected team: the number of
    ''' quotations and the sum of their net amounts.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ll_QuotCount As Long
            Dim lo_Condition As New ClsConditionBuilder
            Dim ld_StartDate As Date
            Dim ld_EndDate As Date

            ' The two dates are passed in unset and used afterwards as the month range, so this
            ' call is what provides them.
            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)

            Dim ls_SQL As String = " SELECT COUNT(qhID) FROM QuotationHeader "
            lo_Condition.BaseQuery = ls_SQL
            lo_Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            lo_Condition.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            ls_SQL = lo_Condition.GetQuery

            ll_QuotCount = clsDataStore.Access.GetSingleValue(ls_SQL)

            lo_Condition = Nothing
            ' A fresh builder is needed because the first one already holds the conditions for the
            ' count query.
            lo_Condition = New ClsConditionBuilder

            Dim ll_QuotAmount As Long

            ' FieldIsNull wraps the sum so that a month with no quotations yields 0 instead of a
            ' null.
            ls_SQL = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader "
            lo_Condition.BaseQuery = ls_SQL
            lo_Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            lo_Condition.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            ls_SQL = lo_Condition.GetQuery

            ll_QuotAmount = clsDataStore.Access.GetSingleValue(ls_SQL)

            lblQuotCount.Text = ll_QuotCount
            ' The amount goes through a Long, so any fractional part is lost before formatting.
            ' With only # placeholders, a zero formats as an empty string, while the count label
            ' above shows a plain "0".
            lblQuotAmount.Text = Format(ll_QuotAmount, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sums the discount amounts of quotation detail lines. The join to QuotationHeader supplies
    ''' the date and team columns that the conditions filter on.
    ''' </summary>
    Private Sub wp_Fill_DiscountAmount()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_Discount As Long
            Dim lo_Condition As New ClsConditionBuilder
            Dim ld_StartDate As Date
            Dim ld_EndDate As Date

            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)

            Dim ls_SQL As String = "select  " & ClsFieldParser.FieldIsNull("Sum(QuotationDetails.qdDiscountAmount)", 0) & "from ((QuotationDetails Left Join Product on Product.prodID=QuotationDetails.prodID) Left Join QuotationHeader on QuotationDetails.qhID=QuotationHeader.qhID) "
            lo_Condition.BaseQuery = ls_SQL
            lo_Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            lo_Condition.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            ls_SQL = lo_Condition.GetQuery

            ll_Discount = clsDataStore.Access.GetSingleValue(ls_SQL)

            lblDiscountAmount.Text = Format(ll_Discount, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sums the tax lines of quotations in the current month for the selected team. The date column
    ''' is qualified with QuotationHeader because it comes through the join.
    ''' </summary>
    Private Sub wp_Fill_TaxAmount()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_Tax As Long
            Dim lo_Condition As New ClsConditionBuilder
            Dim ld_StartDate As Date
            Dim ld_EndDate As Date

            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)

            Dim ls_SQL As String = "Select " & ClsFieldParser.FieldIsNull("Sum(QuotationTax.qtaxAmount)", 0) & "from ((QuotationTax Left Join Tax ON QuotationTax.taxID=Tax.taxID)Left Join QuotationHeader on QuotationTax.qhID=QuotationHeader.qhID)"
            lo_Condition.BaseQuery = ls_SQL
            lo_Condition.Add("QuotationHeader.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            lo_Condition.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)

            ls_SQL = lo_Condition.GetQuery

            ll_Tax = clsDataStore.Access.GetSingleValue(ls_SQL)
            lblTaxAmount.Text = Format(ll_Tax, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region



    ''' <summary>
    ''' Manual refresh that reruns the whole wp_Fill sequence, with the current team and the current
    ''' chart captions.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblNewLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNewLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If lg_Edition = 5 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblOpenLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOpenLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblWonLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWonLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblLostLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLostLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblUnassignLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUnassignLeads.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to the tax amount label, and it opens the tax
    ''' drill-down only when lg_Edition is 5.
    ''' </summary>
    Private Sub lblPendingLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTaxAmount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            'ZOOMS FOR PROFESSIONAL VERSIONS
            If lg_Edition = 5 Then
                wp_Dash_Tax()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the discount drill-down only when lg_Edition is 5.
    ''' </summary>
    Private Sub lblDiscountAmount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDiscountAmount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            'ZOOMS FOR PROFESSIONAL VERSIONS
            If lg_Edition = 5 Then
                wp_Dash_Discount()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Wired to the quotation count label; opens the quotation drill-down only when lg_Edition is
    ''' 5.
    ''' </summary>
    Private Sub lblQuotLeads_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblQuotCount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            'ZOOMS FOR PROFESSIONAL VERSIONS
            If lg_Edition = 5 Then
                wp_Dash_Quotation()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens a drill-down window listing the selected team's quotations for the current month, with
    ''' joined team and creator names.
    ''' </summary>
    Private Sub wp_Dash_Quotation()
        Dim ld_StartDate As Date
        Dim ld_EndDate As Date
        Try
            Dim lo_Condition As New ClsConditionBuilder

            ' Compares the label text with 0 through VB's numeric conversion, so the label must
            ' hold the plain count from wp_Fill_Quotation. An empty label would fail to convert
            ' and be reported by the Catch.
            If lblQuotCount.Text = 0 Then
                MsgBox("No Quotations.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            clsApp.DatePeriod.Current.Month(ld_StartDate, ld_EndDate)


            ' The list shows lead number, date, name, the gross, tax and net amounts, the team
            ' name through alias T1 and the creator's name from Employee.
            Dim ls_SQL As String = "SELECT qh.qhno AS [Quotation No],qh.enqid AS [Lead No],qh.qhdate AS [Quotation Date], " & _
                                    "qh.qhName AS [Name],qh.qhgrossamount AS [Gross Amount],qh.qhtaxamount AS [Tax Amount], " & _
                                    "qh.qhnetamount AS [Net Amount], T1.tName AS [Team], Employee.empName AS [Created By] " & _
                                    " FROM ((QuotationHeader AS qh LEFT JOIN Enquiry ON qh.enqID = Enquiry.enqID) LEFT JOIN Employee ON qh.empID = Employee.empID) LEFT JOIN Team AS T1 ON qh.tID = T1.tID "

            lo_Condition.BaseQuery = ls_SQL

            ' tID is qualified with qh because the joined Team table, aliased T1, has a column of
            ' the same name.
            lo_Condition.Add("qh.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            lo_Condition.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_StartDate, ld_EndDate, True)
            ls_SQL = lo_Condition.GetQuery


            ' A new zoom form is stored in the shared ObjectForm.go_frmZoomDetails, replacing
            ' whatever it held. Title, query and export permission are set before Show, and the
            ' form opens maximized as an MDI child of ow_Main.
            ObjectForm.go_frmZoomDetails = New frmZoomDetails

            Dim ls_Title As String = "Quotation"
            Dim ls_Query As String = ls_SQL
            ObjectForm.go_frmZoomDetails.pTitle = ls_Title
            ObjectForm.go_frmZoomDetails.pQuery = ls_Query
            ObjectForm.go_frmZoomDetails.pCanExportToExcel = Me.wb_CanExportToExcel

            ObjectForm.go_frmZoomDetails.Focus()
            ObjectForm.go_frmZoomDetails.MdiParent = ow_Main
            ObjectForm.go_frmZoomDetails.WindowState = FormWindowState.Maximized
            ObjectForm.go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
