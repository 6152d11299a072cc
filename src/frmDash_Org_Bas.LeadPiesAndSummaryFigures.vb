' Fills a dashboard form with enquiry figures read from the database: counts and amounts per lead
' status, follow-up counts, and pie charts of enquiries grouped by a lookup attribute. wp_Fill is
' the entry point and the refresh picture calls it again. It runs each summary fill in turn; each
' fill builds SQL text, most adding a current-month date condition through ClsConditionBuilder,
' runs it through clsDataStore.Access, and writes the result straight into a label or chart. The
' pie methods all bind ucPieChartLead and set its caption label and ws_PieChartTitle_Lead, so
' whichever ran last decides what is shown. Each fill method shows a wait cursor, catches its own
' errors in a message box and restores the arrow afterwards.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule
Imports System.Drawing
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win.UltraWinTabControl
Imports System.Drawing.Printing

Partial Public Class frmDash_Org_Bas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The fills defined here, from wp_Fill_New to wp_Fill_Unassigned, each catch and report their
    ''' own errors. A failing query in one of them still lets the later ones run, and this outer
    ''' Catch only sees what escapes them.
    ''' </summary>
    Public Sub wp_Fill()

        Try

            '------------------
            wp_Fill_New()
            wp_Fill_Open()
            wp_Fill_Won()
            wp_Fill_Lost()
            wp_Fill_Cancel()
            wp_Fill_FupPending()
            wp_Fill_FupContacted()
            wp_Fill_Unassigned()
            wp_Fill_RevenueChart()
            wp_Fill_Piechart_LeadProducts()
            wp_Fill_Piechart_Closure()
            '----------------------------

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Binds the shared lead pie chart to this month's enquiry counts per lead type, keyed on
    ''' enqDate, and retitles both the caption label and ws_PieChartTitle_Lead to match.
    ''' </summary>
    Private Sub wp_Fill_Piechart_LeadType()

        '---Create the condition
        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Dim oWhere As New ClsConditionBuilder

        Try
            lblPchartLead.Text = "Lead Type"
            ws_PieChartTitle_Lead = "Lead Type"
            ' Fills both dates by reference with the current month's bounds. They are recomputed
            ' on every call, so a refresh after the month turns moves the window.
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ldt_Tbl As DataTable
            Dim ls_SQL As String

            ' Each result row is one lead-type name with its enquiry count; the [%] column comes
            ' from the query as the constant 0.01 on every row. COUNT(Enquiry.enqID) counts only
            ' non-null IDs within each group.
            ls_SQL = " SELECT usrChild.usrcName AS [Lead Type],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID "

            oWhere.BaseQuery = ls_SQL
            ' Limits the grouped rows to enquiries whose enqDate falls between the two month
            ' bounds.
            oWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = oWhere.GetQuery

            ' GROUP BY is appended after GetQuery so that it follows the date condition in the SQL
            ' text, since SQL requires the WHERE clause to come before GROUP BY.
            ls_SQL += " GROUP BY usrChild.usrcName"

            ldt_Tbl = clsDataStore.Access.FillStatement(ls_SQL)

            ' The row check skips the relabel on a month with no enquiries. The empty
            ' table is still bound, and the chart's InvalidDataReceived handler then shows "No
            ' Data.".
            If ldt_Tbl.Rows.Count > 0 Then
                ' The LEFT JOIN keeps enquiries whose ID matches no usrChild row, and they group
                ' under a null name. Every row is checked, so that group gets the readable label
                ' in any position.
                gp_LabelNullGroup(ldt_Tbl, "Lead Type", " - No-Lead-Type - ")
            End If

            ' All five pie methods write to this one chart, so the last one called replaces
            ' whatever the others bound.
            ucPieChartLead.DataSource = ldt_Tbl

            ' Clearing the local drops only this reference; the chart keeps the table through its
            ' DataSource.
            ldt_Tbl = Nothing
            oWhere = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Reached after success and after a caught error alike, because the Catch does not
        ' rethrow.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same query shape as the lead type pie, grouping this month's enquiries on enqRegion_usrcID,
    ''' with the same empty-table and null-name handling under the Region column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Region()
        '---Create the condition
        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Dim oWhere As New ClsConditionBuilder
        Try
            lblPchartLead.Text = "Region"
            ws_PieChartTitle_Lead = "Region"
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ldt_Tbl As DataTable
            Dim ls_SQL As String

            ls_SQL = " SELECT usrChild.usrcName AS [Region],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID "

            oWhere.BaseQuery = ls_SQL
            oWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = oWhere.GetQuery

            ls_SQL += " GROUP BY usrChild.usrcName"

            ldt_Tbl = clsDataStore.Access.FillStatement(ls_SQL)

            If ldt_Tbl.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Tbl, "Region", " - No-Region - ")
            End If
            ucPieChartLead.DataSource = ldt_Tbl

            ldt_Tbl = Nothing
            oWhere = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same query shape as the lead type pie, grouping this month's enquiries on enqSource_usrcID
    ''' under a Source column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Soruce()
        '---Create the condition
        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Dim oWhere As New ClsConditionBuilder
        Try
            lblPchartLead.Text = "Source"
            ws_PieChartTitle_Lead = "Source"
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ldt_Tbl As DataTable
            Dim ls_SQL As String

            ls_SQL = " SELECT usrChild.usrcName AS [Source],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID "

            oWhere.BaseQuery = ls_SQL
            oWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = oWhere.GetQuery

            ls_SQL += " GROUP BY usrChild.usrcName"

            ldt_Tbl = clsDataStore.Access.FillStatement(ls_SQL)

            If ldt_Tbl.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Tbl, "Source", " - No-Source - ")
            End If
            ucPieChartLead.DataSource = ldt_Tbl

            ldt_Tbl = Nothing
            oWhere = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same query shape as the lead type pie, grouping this month's enquiries on enqPriority_usrcID
    ''' under a Priority column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Priority()
        '---Create the condition
        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Dim oWhere As New ClsConditionBuilder
        Try
            lblPchartLead.Text = "Priority"
            ws_PieChartTitle_Lead = "Priority"
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ldt_Tbl As DataTable
            Dim ls_SQL As String

            ls_SQL = " SELECT usrChild.usrcName AS [Priority],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqPriority_usrcID = usrChild.usrcID "

            oWhere.BaseQuery = ls_SQL
            oWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = oWhere.GetQuery

            ls_SQL += " GROUP BY usrChild.usrcName"

            ldt_Tbl = clsDataStore.Access.FillStatement(ls_SQL)

            If ldt_Tbl.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Tbl, "Priority", " - No-Priority - ")
            End If
            ucPieChartLead.DataSource = ldt_Tbl

            ldt_Tbl = Nothing
            oWhere = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same query shape as the lead type pie, grouping this month's enquiries on enqStage_usrcID
    ''' under a Stage column.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Stage()
        '---Create the condition
        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Dim oWhere As New ClsConditionBuilder
        Try
            lblPchartLead.Text = "Stage"
            ws_PieChartTitle_Lead = "Stage"
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ldt_Tbl As DataTable
            Dim ls_SQL As String

            ls_SQL = " SELECT usrChild.usrcName AS [Stage],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqStage_usrcID = usrChild.usrcID "

            oWhere.BaseQuery = ls_SQL
            oWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = oWhere.GetQuery

            ls_SQL += " GROUP BY usrChild.usrcName"

            ldt_Tbl = clsDataStore.Access.FillStatement(ls_SQL)

            If ldt_Tbl.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Tbl, "Stage", " - No-Stage - ")
            End If
            ucPieChartLead.DataSource = ldt_Tbl

            ldt_Tbl = Nothing
            oWhere = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the number and the total enqAmount of enquiries whose enqDate falls in the current
    ''' month, in any status. Two separate queries use the same date bounds.
    ''' </summary>
    Private Sub wp_Fill_New()

        Me.Cursor = Cursors.WaitCursor


        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date

        Try

            '------Ql
            Dim ll_LeadCount As Int64
            ' Held as Int64, so a fractional scalar from GetSingleValue is rounded on assignment,
            ' halves to even. For example, 1234.5 becomes 1234 and 1235.5 becomes 1236.
            Dim ll_LeadAmount As Int64


            Dim ocWhere As New ClsConditionBuilder


            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)


            Dim ls_Query As String = "SELECT COUNT(enqID) FROM Enquiry "
            ocWhere.BaseQuery = ls_Query

            ocWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_Query)

            ocWhere = Nothing


            ' The sum query gets a new builder holding only its own date condition, so nothing
            ' added for the count query is carried into it.
            ocWhere = New ClsConditionBuilder
            ' SUM over no matching rows gives null in SQL. FieldIsNull with 0 is wrapped round it
            ' so that an empty month reads back as 0.
            ls_Query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry "
            ocWhere.BaseQuery = ls_Query

            ocWhere.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadAmount = clsDataStore.Access.GetSingleValue(ls_Query)

            '-----
            lblNewLeads.Text = ll_LeadCount
            ' A comma between # placeholders only turns on grouping by the current culture's group
            ' sizes, so 1234567 shows as 1,234,567 under three-digit grouping. Because every
            ' placeholder is #, an amount of 0 formats as an empty string.
            lblNewAmount.Text = Format(ll_LeadAmount, "##,##,##,###")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts every enquiry with status 0, and sums their enqAmount, with no date condition. The
    ''' figures therefore cover all open enquiries, whatever their date.
    ''' </summary>
    Private Sub wp_Fill_Open()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ll_LeadCount As Int64
            Dim ll_LeadAmount As Int64

            '------Ql
            Dim ocWhere As New ClsConditionBuilder


            Dim ls_Query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 0"
            ocWhere.BaseQuery = ls_Query

            ' No condition is added to this builder; the status filter is already written into the
            ' base query text.
            ls_Query = ocWhere.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_Query)

            ocWhere = Nothing


            '----------
            ocWhere = New ClsConditionBuilder
            ls_Query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 0 "
            ocWhere.BaseQuery = ls_Query
            ls_Query = ocWhere.GetQuery

            ll_LeadAmount = clsDataStore.Access.GetSingleValue(ls_Query)

            lblOpenLeads.Text = ll_LeadCount
            lblOpenAmount.Text = Format(ll_LeadAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts enquiries with status 1 whose status date falls in the current month. The amount
    ''' comes from enqBookedAmount, while the lost and cancelled figures sum enqAmount.
    ''' </summary>
    Private Sub wp_Fill_Won()

        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Try

            Dim ll_LeadCount As Int64
            Dim ll_LeadAmount As Int64


            Dim ocWhere As New ClsConditionBuilder


            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ls_Query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = " & 1

            ocWhere.BaseQuery = ls_Query
            ' Filters on enqStatusDate rather than enqDate, so an enquiry raised in an earlier
            ' month but given status 1 this month is counted.
            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_Query)

            ocWhere = Nothing
            '----------
            ocWhere = New ClsConditionBuilder
            ls_Query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqBookedAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID =  " & 1 & ""

            ocWhere.BaseQuery = ls_Query

            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadAmount = clsDataStore.Access.GetSingleValue(ls_Query)
            '-----
            lblWonLeads.Text = ll_LeadCount
            lblWonAmount.Text = Format(ll_LeadAmount, "##,##,##,###")


        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern as the status 1 figures with status 2, summing enqAmount over the month's
    ''' enqStatusDate window.
    ''' </summary>
    Private Sub wp_Fill_Lost()

        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date
        Try


            Dim ll_LeadCount As Int64
            Dim ll_LeadAmount As Int64


            Dim ocWhere As New ClsConditionBuilder


            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ls_Query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID =  " & 2 & ""


            ocWhere.BaseQuery = ls_Query
            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_Query)

            ocWhere = Nothing
            '----------
            ocWhere = New ClsConditionBuilder
            ls_Query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID =  " & 2 & ""


            ocWhere.BaseQuery = ls_Query
            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadAmount = clsDataStore.Access.GetSingleValue(ls_Query)
            '-----


            lblLostLeads.Text = ll_LeadCount
            lblLostAmount.Text = Format(ll_LeadAmount, "##,##,##,###")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern as the status 1 figures with status 3, summing enqAmount over the month's
    ''' enqStatusDate window.
    ''' </summary>
    Private Sub wp_Fill_Cancel()

        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date

        Try

            Dim ll_LeadCount As Int64
            Dim ll_LeadAmount As Int64


            Dim ocWhere As New ClsConditionBuilder


            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ls_Query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = " & 3 & ""


            ocWhere.BaseQuery = ls_Query
            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_Query)

            ocWhere = Nothing
            ocWhere = New ClsConditionBuilder

            '----------
            ls_Query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID =  " & 3 & ""


            ocWhere.BaseQuery = ls_Query
            ocWhere.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)

            ls_Query = ocWhere.GetQuery

            ll_LeadAmount = clsDataStore.Access.GetSingleValue(ls_Query)
            '-----


            lblCancelLeads.Text = ll_LeadCount
            lblCancelAmount.Text = Format(ll_LeadAmount, "##,##,##,###")

        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts status 0 enquiries with an empID above 0 whose next follow-up date is today or
    ''' earlier, or not set. There is no month window here.
    ''' </summary>
    Private Sub wp_Fill_FupPending()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ll_LeadCount As Int64


            Dim ocWhere_Enq As New ClsConditionBuilder
            Dim ocWhere_Fup As New ClsConditionBuilder

            Dim ls_SQL As String

            ls_SQL = " SELECT " & ClsFieldParser.FieldIsNull("COUNT(enqID)", 0) & " FROM Enquiry " & _
            " WHERE enqStatus_syscID = 0 "

            ocWhere_Enq.BaseQuery = ls_SQL

            ' GreaterThan 0 leaves out rows with empID 0 and, under SQL comparison rules, rows
            ' where empID is null.
            ocWhere_Enq.Add("empID", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

            ls_SQL = ocWhere_Enq.GetQuery

            ' This builder has no BaseQuery; its condition text is placed inside the parentheses
            ' below. Now.Date is today at midnight, so a stored value with a later time today
            ' compares greater and falls outside the condition.
            ocWhere_Fup.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, True)

            Dim ls_WhereFollowUp As String

            ls_WhereFollowUp = ocWhere_Fup.GetQuery


            ' The parentheses keep the OR together. AND binds tighter than OR in SQL, so without
            ' them any row with a null enqNextFupDate would match regardless of status or empID; a
            ' status 2 enquiry with empID 0 and no follow-up date, for example, would be counted.
            ls_WhereFollowUp = " AND (" & ls_WhereFollowUp & " Or Enquiry.enqNextFupDate Is Null) "
            ls_SQL = ls_SQL & ls_WhereFollowUp

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_SQL)

            lblPendingLeads.Text = ll_LeadCount

            '-----
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts Followup rows dated in the current month, so an enquiry with three follow-ups this
    ''' month adds three to the figure, not one.
    ''' </summary>
    Private Sub wp_Fill_FupContacted()

        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date

        Try

            Dim ll_LeadCount As Int64


            Dim ocWhere_Fup As New ClsConditionBuilder
            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ls_SQL As String

            ls_SQL = " SELECT COUNT(fupID) FROM Followup "


            ocWhere_Fup.BaseQuery = ls_SQL
            ocWhere_Fup.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, zdt_FromDate, zdt_ToDate, True)
            ls_SQL = ocWhere_Fup.GetQuery

            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_SQL)

            lblContactLeads.Text = ll_LeadCount

            '-----
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts every enquiry with empID equal to 0, over all dates. Rows whose empID is null do not
    ''' satisfy empID=0 and are not counted.
    ''' </summary>
    Private Sub wp_Fill_Unassigned()

        Me.Cursor = Cursors.WaitCursor

        Dim zdt_FromDate As Date
        Dim zdt_ToDate As Date

        Try

            clsApp.DatePeriod.Current.Month(zdt_FromDate, zdt_ToDate)

            Dim ll_LeadCount As Int64

            Dim ls_SQL As String

            ls_SQL = "SELECT COUNT(enqID) FROM Enquiry WHERE empID=0 "
            ll_LeadCount = clsDataStore.Access.GetSingleValue(ls_SQL)


            lblUnassignLeads.Text = ll_LeadCount

            '-----
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' wp_Close does the closing work. The cursor is reset afterwards even if that call raised an
    ''' error, because the Catch swallows it.
    ''' </summary>
    Private Sub btnDashExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDashExit.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' InitializeComponent creates the labels and charts that the fill methods write to, so it must
    ''' run before any of them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The chart raises InvalidDataReceived when it cannot plot its data. The handler replaces the
    ''' plot with a centred, dark grey, 12-point bold "No Data." label.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs) Handles ucPieChartLead.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning best-fit off keeps the fixed 12-point size instead of letting the chart
            ' rescale the text.
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for a chart it has been attached to with AddHandler.
    ''' Its label settings match the other handlers.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs)
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for a chart it has been attached to with AddHandler.
    ''' Its label settings match the other handlers.
    ''' </summary>
    Private Sub ucPieChartClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs)
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the revenue chart the same "No Data." label when the chart rejects its data.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs) Handles chtRevenue.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs every fill, so the month window and all figures are recomputed from the database.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picRefresh.Click
        Try
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Gives ucPcClosure the same "No Data." label as the other charts when it rejects its data.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs) Handles ucPcClosure.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
