' Fills the current employee's dashboard: a set of pie charts, the won, lost and quotation summary
' labels, and a month-by-month quotation chart. Every method follows the same path. It builds SQL
' from a base string plus ClsConditionBuilder conditions, runs it through clsDataStore.Access, and
' then binds the result or writes it into labels. Each filter uses gl_EmpID, and all but the
' overview chart use the range from clsApp.DatePeriod.Current.Month. Most reason and attribute
' pies, and the quotation products pie, bind into ucPieChartProducts, so whichever of them runs
' last decides what that chart shows. Option Strict Off allows the implicit Object, Date and
' String conversions used throughout.
Option Strict Off

Partial Public Class frmDash_My_Pro
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Global Variables"
#End Region


#Region "Piechart Group"

    ''' <summary>
    ''' Builds the source breakdown for the shared products pie: one row per source name, with the
    ''' number of the employee's enquiries dated in the current month period.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Soruce()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            ' The label and ws_PieChartTitle_Lead are shared with the Priority, Stage, Won, Lost
            ' and Cancel fills, so they hold the name of the last one that ran.
            lblPchartProducts.Text = "Source"
            ws_PieChartTitle_Lead = "Source"
            ' The two dates passed here are the lower and upper bounds of the Between condition
            ' added below.
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            ' The LEFT JOIN keeps enquiries with no matching usrChild row; they group under a NULL
            ' name, which the labeling step below renames. gl_EmpID is concatenated into the text
            ' as a literal. Each row's % column holds the constant 0.01 from the query.
            Dim lstr_query As String = " SELECT usrChild.usrcName AS [Source]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID  " &
                                        "WHERE Enquiry.empID = " & gl_EmpID & " "
            ' The base query must be set before conditions are added and GetQuery is read, because
            ' GetQuery returns the base text combined with the added date condition.
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lstr_query = lo_conditionBuilder.GetQuery

            ' GROUP BY is appended only after GetQuery returns, because grouping must follow every
            ' WHERE condition the builder inserted.
            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            ' An empty result skips the labeling, but the empty table is still bound on the next
            ' line, which clears the pie rather than leaving the previous breakdown.
            If ldt_Result.Rows.Count > 0 Then
                ' Every row is checked for a null name, so a null group in any row gets the
                ' label.
                gp_LabelNullGroup(ldt_Result, "Source", " - No-Source - ")
            End If
            ' Binding replaces whatever the shared pie last showed, including a breakdown from one
            ' of the other fills.
            ucPieChartProducts.DataSource = ldt_Result


            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            ' Any failure in the query or the binding is reported in a message box and swallowed,
            ' so the arrow cursor below is restored in both the success and the error case.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same shape as the source pie, but grouped through enqPriority_usrcID. Its result replaces
    ''' the shared pie's data and title.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Priority()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Priority"
            ws_PieChartTitle_Lead = "Priority"
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            Dim lstr_query As String = " SELECT usrChild.usrcName AS [Priority]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqPriority_usrcID = usrChild.usrcID  " &
                                        "WHERE Enquiry.empID = " & gl_EmpID & " "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lstr_query = lo_conditionBuilder.GetQuery

            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Priority", " - No-Priority - ")

            End If
            ucPieChartProducts.DataSource = ldt_Result


            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same shape as the source pie, grouped through enqStage_usrcID. The title is set to lowercase
    ''' "stage" while the label reads "Stage".
    ''' </summary>
    Private Sub wp_Fill_Piechart_Stage()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Stage"
            ws_PieChartTitle_Lead = "stage"
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            Dim lstr_query As String = " SELECT usrChild.usrcName AS [Stage]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqStage_usrcID = usrChild.usrcID  " &
                                        "WHERE Enquiry.empID = " & gl_EmpID & " "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lstr_query = lo_conditionBuilder.GetQuery

            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Stage", " - No-Stage - ")

            End If
            ucPieChartProducts.DataSource = ldt_Result


            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the separate ucPcClosure pie by status name. Unlike the shared-pie fills, it leaves
    ''' lblPchartProducts and ws_PieChartTitle_Lead untouched. Its period is tested against
    ''' enqStatusDate, not enqDate.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Closure()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            ' The WHERE test on sysChild.syscID keeps only enquiries whose status joined to a
            ' sysChild row with a positive ID. A NULL syscID from the LEFT JOIN fails the
            ' comparison, so those enquiries drop out.
            Dim lstr_query As String = "" &
                                        "SELECT sysChild.syscName AS [Status]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID  " &
                                        "WHERE sysChild.syscID > " & 0 & " "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            ' Here the employee filter goes through the builder, not the base string. It is
            ' combined with the status-date condition by GetQuery.
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            lstr_query = lo_conditionBuilder.GetQuery
            lstr_query += " GROUP BY sysChild.syscName"

            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Status", " - No-Status - ")

            End If
            ucPcClosure.DataSource = ldt_Result

            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Groups the employee's enquiries that carry status ID 1 by their reason name, with the period
    ''' tested on enqStatusDate, and shows the result in the shared pie.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Won()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Won"
            ws_PieChartTitle_Lead = "Won"
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            ' The Won, Lost and Cancel pies use the same enqReason_usrcID join and differ only in
            ' the status ID literal and in the column and label text.
            Dim lstr_query As String = "" &
                                        "SELECT usrChild.usrcName AS [Won Reason]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " &
                                        "WHERE Enquiry.enqStatus_syscID=" & 1 & " AND Enquiry.empID=" & gl_EmpID & " "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lstr_query = lo_conditionBuilder.GetQuery

            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Won Reason", " - No-Won-Reason - ")
            End If
            ucPieChartProducts.DataSource = ldt_Result

            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Identical to the Won reason pie except that it filters on status ID 2 and labels the column
    ''' "Lost Reason".
    ''' </summary>
    Private Sub wp_Fill_Piechart_Lost()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Lost"
            ws_PieChartTitle_Lead = "Lost"
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            Dim lstr_query As String = "" &
                                        "SELECT usrChild.usrcName AS [Lost Reason]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " &
                                        "WHERE Enquiry.enqStatus_syscID=" & 2 & " AND Enquiry.empID=" & gl_EmpID & " "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lstr_query = lo_conditionBuilder.GetQuery


            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Lost Reason", " - No-Lost-Reason - ")
            End If
            ucPieChartProducts.DataSource = ldt_Result


            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the shared pie with cancel reasons.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Cancel()
        ' Filters on status ID 3. Unlike the Won and Lost pies, it adds the employee filter
        ' through the builder rather than in the base string.
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Cancel"
            ws_PieChartTitle_Lead = "Cancel"
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            Dim lstr_query As String = "" &
                                        "SELECT usrChild.usrcName AS [Cancel Reason]," &
                                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " &
                                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " &
                                        "WHERE Enquiry.enqStatus_syscID=" & 3
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            lstr_query += " GROUP BY usrChild.usrcName"

            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Cancel Reason", " - No-Cancel-Reason - ")
            End If
            ucPieChartProducts.DataSource = ldt_Result

            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Contacts and orders  widget"

    ''' <summary>
    ''' Writes two figures for enquiries with status ID 1 in the period: how many there are, and the
    ''' total of enqBookedAmount. Each comes from its own single-value query.
    ''' </summary>
    Private Sub wp_Fill_Won()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Try
            Dim lo_conditionBuilder As New ClsConditionBuilder
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim li_Leads As Long
            ' The sum is held in a Long, so Option Strict Off converts a fractional total to a
            ' whole number before it is formatted.
            Dim ldc_Amount As Long
            Dim lstr_query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 1 "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            li_Leads = clsDataStore.Access.GetSingleValue(lstr_query)
            lo_conditionBuilder = Nothing

            ' A fresh builder is used for the sum, because the first one already holds the count
            ' query's base text and conditions.
            lo_conditionBuilder = New ClsConditionBuilder
            ' SQL SUM over zero matching rows gives NULL rather than 0. The expression is handed
            ' to FieldIsNull together with 0 before the result is placed in a Long.
            lstr_query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqBookedAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 1 "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            ldc_Amount = clsDataStore.Access.GetSingleValue(lstr_query)

            ' Option Strict Off turns the Long count into label text. With the all-# pattern, a
            ' zero amount formats as an empty string rather than "0".
            lblWonLeads.Text = li_Leads
            lblWonAmount.Text = Format(ldc_Amount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Mirrors wp_Fill_Won with status ID 2, but it totals enqAmount instead of enqBookedAmount.
    ''' </summary>
    Private Sub wp_Fill_Lost()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Try
            Dim lo_conditionBuilder As New ClsConditionBuilder
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim li_Leads As Long
            Dim ldc_Amount As Long
            Dim lstr_query As String = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 2 "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            li_Leads = clsDataStore.Access.GetSingleValue(lstr_query)
            lo_conditionBuilder = Nothing

            lo_conditionBuilder = New ClsConditionBuilder
            lstr_query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 2 "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            ldc_Amount = clsDataStore.Access.GetSingleValue(lstr_query)

            lblLostLeads.Text = li_Leads
            lblLostAmount.Text = Format(ldc_Amount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts the employee's quotation headers dated in the period and totals their qhNetAmount,
    ''' writing both figures to the quotation labels.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Try

            Dim li_Count As Long
            Dim ldc_Amount As Long
            Dim lo_conditionBuilder As New ClsConditionBuilder
            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            ' The Quot alias lets the employee condition be written as Quot.empID. Both queries in
            ' this method use the same alias and conditions.
            Dim lstr_query As String = " SELECT COUNT(qhID) FROM QuotationHeader AS Quot "

            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("Quot.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            li_Count = clsDataStore.Access.GetSingleValue(lstr_query)
            lo_conditionBuilder = Nothing

            lo_conditionBuilder = New ClsConditionBuilder
            lstr_query = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader AS Quot "

            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("Quot.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            lstr_query = lo_conditionBuilder.GetQuery
            ldc_Amount = clsDataStore.Access.GetSingleValue(lstr_query)

            lblQuotCount.Text = li_Count
            lblQuotAmount.Text = Format(ldc_Amount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "  quotation section "

    ''' <summary>
    ''' Counts the employee's quotation headers in the period per quotation type. The result goes to
    ''' its own ucPieChartQuotationType pie and its title to ws_PieChartTitle_FollowUp, not to the
    ''' shared lead title.
    ''' </summary>
    Private Sub wp_Fill_piechart_QuotationType()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            ws_PieChartTitle_FollowUp = "Quotation Type"

            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            Dim lstr_query As String = " SELECT usrChild.usrcName AS [Quotation Type]," &
                                        "Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] " &
                                        "FROM QuotationHeader LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID "
            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstr_query = lo_conditionBuilder.GetQuery
            lstr_query += " GROUP BY usrChild.usrcName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                ' A null type in any row is shown as "-NONE-". This is the same wording
                ' the products pie uses.
                gp_LabelNullGroup(ldt_Result, "Quotation Type", "-NONE-")
            End If
            ucPieChartQuotationType.DataSource = ldt_Result

            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sums the quantity of quotation detail lines per product. The sum is what fills the Count
    ''' column, so a single line with qdQty 5 adds 5, not 1, to its product's slice.
    ''' </summary>
    Private Sub wp_Fill_piechart_QuotProducts()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Date1 As Date, ldt_Date2 As Date
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try

            clsApp.DatePeriod.Current.Month(ldt_Date1, ldt_Date2)
            Dim ldt_Result As DataTable
            ' The header is LEFT JOINed, but the qhDate condition is applied in WHERE. A detail
            ' line with no header has a NULL qhDate, fails the Between test and is left out.
            Dim lstr_query As String = "select Product.prodName as [Product] , SUM(QuotationDetails.qdQty) AS [Count],0.01 AS [%] FROM ((QuotationDetails LEFT JOIN QuotationHeader on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Product on QuotationDetails.prodID= Product.prodID)"

            lo_conditionBuilder.BaseQuery = lstr_query
            lo_conditionBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date1, ldt_Date2, True)
            lo_conditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

            lstr_query = lo_conditionBuilder.GetQuery
            lstr_query += " GROUP BY Product.prodName"
            ldt_Result = clsDataStore.Access.FillStatement(lstr_query)
            If ldt_Result.Rows.Count > 0 Then
                gp_LabelNullGroup(ldt_Result, "Product", "-NONE-")
            End If
            ' This binds the shared products pie without setting lblPchartProducts or
            ' ws_PieChartTitle_Lead, which keep the values from the last fill that set them.
            ucPieChartProducts.DataSource = ldt_Result

            ldt_Result = Nothing
            lo_conditionBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Draws the employee's quotation net amount per month. The range runs from the first day of
    ''' the month one year back through today, and every month appears, even one with no quotations.
    ''' </summary>
    Private Sub wp_Fill_OverviewChart()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Automatic range and label layout let the axes resize to whatever amounts and month
            ' labels are bound below.
            chtOverview.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic
            chtOverview.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            chtOverview.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto

            Dim lo_conditionBuilder As New ClsConditionBuilder
            ' ldt_DefaultMonth is a skeleton holding one zero-amount row per month. Query results
            ' are copied into it, so months without quotations still plot as zero.
            Dim ldt_Data As New DataTable
            Dim ldt_DefaultMonth As New DataTable
            ldt_DefaultMonth.Columns.Add("Month", GetType(String))
            ldt_DefaultMonth.Columns.Add("Year", GetType(String))
            ldt_DefaultMonth.Columns.Add("MonthYear", GetType(String))
            ldt_DefaultMonth.Columns.Add("Amount", GetType(Double))

            ' Only the month and year of this date are kept. The next step rebuilds it as the
            ' first day of that month, so the range starts at a month boundary.
            Dim ldt_Date As Date = Today.AddMonths(-12)
            Dim li_BaseMonth As Integer = ldt_Date.Month
            Dim li_BaseYear As Integer = ldt_Date.Year
            Dim li_BaseDay As Long = ldt_Date.Date.Day
            ' With Option Strict Off, this concatenated year/month/01 text is converted implicitly
            ' to a Date.
            ldt_Date = li_BaseYear & "/" & li_BaseMonth & "/" & "01"

            Dim ldt_ToDate As Date = Today
            Dim ldt_BaseMonthYear As Date = ldt_Date
            Dim li_Counter As Integer = 0

            ' The counter runs from 0 to 12 inclusive, giving 13 rows. If today falls in March,
            ' the rows run from March of last year through this March. The first pass keeps the
            ' base month and each later pass adds one month.
            While li_Counter <= 12
                If li_Counter > 0 Then
                    ldt_BaseMonthYear = ldt_BaseMonthYear.AddMonths(1)
                End If
                Dim li_CurrentMonth As Integer = ldt_BaseMonthYear.Month
                Dim ldr_Row As DataRow = ldt_DefaultMonth.NewRow
                ldr_Row.Item("Month") = MonthName(li_CurrentMonth, False).Substring(0, 3)
                ldr_Row.Item("Year") = ldt_BaseMonthYear.Year
                ' MonthYear, the only text column left after the removals below, becomes the chart
                ' label. It combines the three-letter month with the year's last two digits.
                ldr_Row.Item("MonthYear") = MonthName(li_CurrentMonth, False).Substring(0, 3) & " " & ldt_BaseMonthYear.Year.ToString.Substring(2, 2)
                ldr_Row.Item("Amount") = 0
                ldt_DefaultMonth.Rows.Add(ldr_Row)
                ldr_Row = Nothing
                li_Counter += 1
            End While

            Dim QUERY As String
            QUERY = "SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " as [Month],Year(qhDate) as [Year],sum(qhNetAmount) AS [Amount] from QuotationHeader"

            lo_conditionBuilder.BaseQuery = QUERY
            lo_conditionBuilder.Add("QuotationHeader.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            ' The date range starts at the rebuilt first-of-month date, not at exactly one year
            ' before today. It ends at today.
            lo_conditionBuilder.Add("QuotationHeader.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldt_Date, ldt_ToDate, True)

            ' Grouping by the same MMM expression and Year(qhDate) yields one row per month and
            ' year, which matches the skeleton's Month and Year pair.
            QUERY = lo_conditionBuilder.GetQuery + " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ",Year(qhDate)"
            ldt_Data = clsDataStore.Access.FillStatement(QUERY)
            ' Each result row is compared against every skeleton row. Option Strict Off makes the
            ' Object comparisons late-bound, so the skeleton's string Year can equal the query's
            ' numeric year. Result rows that match no skeleton row are ignored.
            For Each ldt_DataRow As DataRow In ldt_Data.Rows
                For Each LDR_RowMonth As DataRow In ldt_DefaultMonth.Rows

                    If LDR_RowMonth.Item("Month") = ldt_DataRow.Item("Month") And LDR_RowMonth.Item("Year") = ldt_DataRow.Item("Year") Then

                        LDR_RowMonth.Item("Amount") = ldt_DataRow.Item("Amount")
                    End If
                Next
            Next
            ' Dropping Month and Year leaves MonthYear and Amount, so the chart binds one label
            ' column and one value column.
            ldt_DefaultMonth.Columns.Remove("Month")
            ldt_DefaultMonth.Columns.Remove("Year")
            chtOverview.DataSource = ldt_DefaultMonth
            chtOverview.DataBind()

            ' Compute returns an Object that is converted to a Long. When the total is zero, the
            ' data source is cleared after binding, so the chart shows no series instead of a flat
            ' line of zeros.
            Dim lg_Total As Long = ldt_DefaultMonth.Compute("SUM(Amount)", "")
            If lg_Total = 0 Then
                chtOverview.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure"
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    ''' <summary>
    ''' Runs on every change to the client area size, including each step of a resize, and resets
    ''' the form title to "My Dashboard" each time.
    ''' </summary>
    Private Sub frmDash_My_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "My Dashboard")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


End Class
