' Fills the dashboard's summary figures and pie charts for the employee in ObjectForm.gl_EmpID,
' with each method running its own queries and writing the results straight to form controls. The
' figure methods run one or two scalar queries built through ClsConditionBuilder, a count and then
' a summed amount, and write them to a pair of labels. The follow-up count is the exception: it
' goes into the form field wl_NoOfFup. The pie methods run one grouped query, relabel null groups
' with gp_LabelNullGroup and bind the table to a chart. Lost and Cancel share ucPcClosure, and
' QuotType, QuotBrand and QuotCustomers share ucPieChartQuotations, so whichever ran last decides
' what that chart shows. Every date-filtered query takes its bounds from
' ClsApp.DatePeriod.Current.Month, and each method shows a wait cursor while it works and reports
' errors from its query work in a message box instead of passing them on.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinTabControl.UltraTabPageControl
Imports Infragistics.UltraChart.Shared.Styles

Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Local Variable"
#End Region

#Region "PieChartEvent"
    ''' <summary>
    ''' Counts this employee's status-2 enquiries per reason name, for status dates inside the
    ''' period, and binds the result to the closure pie. Reasons that share a name fall into one
    ''' slice. Enquiries whose reason has no matching usrChild row still come through the LEFT JOIN,
    ''' with a null name.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Lost()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim condBuilder As New ClsConditionBuilder
            Dim sql As String
            Dim dt As DataTable

            ' The label and the title field are set before the query runs, so they change even if
            ' the query then fails and the chart keeps its earlier data.
            lblPchartClosure.Text = "Lost ..."
            ws_PieChartTitle_Closure = "Lost"

            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ' Month fills both bounds, which feed only the Between condition on enqStatusDate, so
            ' the period is judged by when the status was set, not by when the enquiry was made.
            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)

            '//accurate with hard code values 2 and 3 //
            sql = "SELECT usrChild.usrcName AS [Lost Reason]," & _
                      "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                      "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                      " WHERE Enquiry.enqStatus_syscID=" & 2 & " AND Enquiry.empID=" & ObjectForm.gl_EmpID & " "


            ' The employee filter is already written into the base text; the builder only adds the
            ' date range.
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            sql = condBuilder.GetQuery
            ' GROUP BY is appended only after GetQuery has added the date condition, because in
            ' SQL the filter must come before the grouping; a condition added after this point
            ' would land behind the GROUP BY.
            sql += " GROUP BY usrChild.usrcName"

            dt = clsDataStore.Access.FillStatement(sql)

            ' An empty result skips the relabelling but is still bound below, so the chart is
            ' given an empty table rather than left with the previous one.
            If dt.Rows.Count > 0 Then
                ' Every row is checked, so a null reason in any row of the grouped result is
                ' relabelled.
                gp_LabelNullGroup(dt, "Lost Reason", " - No-Lost-Reason - ")
            End If

            ucPcClosure.DataSource = dt

            ' Clearing the local does not free the table, because the chart's DataSource still
            ' refers to it.
            dt = Nothing
            condBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Works like wp_Fill_Piechart_Lost but for status 3. It writes the same chart, label and title
    ''' field, so whichever of the two ran last is what the closure pie shows.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Cancel()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim condBuilder As New ClsConditionBuilder
            Dim sql As String
            Dim dt As DataTable

            lblPchartClosure.Text = "Cancel ..."
            ws_PieChartTitle_Closure = "Cancel"

            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)

            '//accurate with hard code values 2 and 3 //
            sql = "SELECT usrChild.usrcName AS [Cancel Reason]," & _
                      "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                      "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                      " WHERE Enquiry.enqStatus_syscID=" & 3 & " AND Enquiry.empID=" & ObjectForm.gl_EmpID & " "


            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            sql = condBuilder.GetQuery
            sql += " GROUP BY usrChild.usrcName"

            dt = clsDataStore.Access.FillStatement(sql)

            If dt.Rows.Count > 0 Then
                ' Enquiries with no matching reason name are grouped under null, and that group
                ' gets this label.
                gp_LabelNullGroup(dt, "Cancel Reason", " - No-Cancel-Reason - ")
            End If

            ucPcClosure.DataSource = dt

            dt = Nothing
            condBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "GridFunction"
    '//Piechart, Line Chart, Bar Chart//
    Private Sub wp_Fill_New()
        ' New enquiries are filtered on enqDate, the enquiry's own date, whereas the won and lost
        ' figures filter on enqStatusDate.
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim sql As String
            Dim condBuilder As New ClsConditionBuilder

            Dim lastMonthStartDate As DateTime
            Dim lastMonthEndDate As DateTime

            ClsApp.DatePeriod.Current.Month(lastMonthStartDate, lastMonthEndDate)

            sql = "SELECT COUNT(enqID) FROM Enquiry "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            ' Equals takes a single value, so the second bound argument is left empty.
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ' COUNT returns 0 rather than null when no rows match, so this query needs no null
            ' fallback, unlike the amount query below.
            Dim ws_NoOfNewLeads As Long = clsDataStore.Access.GetSingleValue(sql)
            condBuilder = Nothing

            ' A fresh builder is used for the second query so that conditions added for the count
            ' are not carried into the amount query.
            condBuilder = New ClsConditionBuilder

            ' In SQL, SUM over no rows is null, so the sum is passed to FieldIsNull with 0 as its
            ' fallback.
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ' Storing the total in a Long rounds any fraction half to even, so 1234.5 becomes 1234
            ' and 1234.6 becomes 1235.
            Dim ws_AmountOfNewLeads As Long = clsDataStore.Access.GetSingleValue(sql)

            lblNewLeads.Text = ws_NoOfNewLeads
            ' Commas between # placeholders only switch on digit grouping, and the group sizes
            ' come from the current culture: 1234567 shows as 1,234,567 under en-US. Because every
            ' placeholder is #, an amount of 0 formats as an empty label.
            lblNewAmount.Text = Format(ws_AmountOfNewLeads, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Open enquiries are those with status 0. There is no date condition here, so the count and
    ''' the sum cover every open enquiry of the employee, however old it is.
    ''' </summary>
    Private Sub wp_Fill_Open()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim sql As String
            Dim condBuilder As New ClsConditionBuilder
            Dim ws_AmountOfOpen As Long

            ' Status 0 is written into the base text, and only the employee condition goes through
            ' the builder.
            sql = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 0"
            condBuilder.BaseQuery = sql
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            Dim ws_NoOfOpen As Long = clsDataStore.Access.GetSingleValue(sql)
            condBuilder = Nothing

            condBuilder = New ClsConditionBuilder

            ' The amount query repeats the count query's filters so that the two labels describe
            ' the same set of enquiries.
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 0 "
            condBuilder.BaseQuery = sql
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ws_AmountOfOpen = clsDataStore.Access.GetSingleValue(sql)

            lblOpenLeads.Text = ws_NoOfOpen
            lblOpenAmount.Text = Format(ws_AmountOfOpen, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Won enquiries have status 1 and are filtered by status date. The amount sums
    ''' enqBookedAmount, while the other enquiry figures sum enqAmount.
    ''' </summary>
    Private Sub wp_Fill_Won()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim sql As String
            Dim condBuilder As New ClsConditionBuilder
            Dim amount As Long

            Dim start As DateTime
            Dim [end] As DateTime

            ClsApp.DatePeriod.Current.Month(start, [end])

            ' The count and amount queries repeat the same status, date and employee filters, so
            ' the two labels cover the same rows.
            sql = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 1 "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, start, [end], True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            Dim ws_NoOfWon As Long = clsDataStore.Access.GetSingleValue(sql)
            condBuilder = Nothing

            condBuilder = New ClsConditionBuilder
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqBookedAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 1 "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, start, [end], True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            amount = clsDataStore.Access.GetSingleValue(sql)

            lblWonLeads.Text = ws_NoOfWon
            lblWonAmount.Text = Format(amount, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Lost enquiries use status 2 and the enqStatusDate period, the same status and date column as
    ''' the lost-reason pie. The amount sums enqAmount, not the booked amount.
    ''' </summary>
    Private Sub wp_Fill_Lost()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim sql As String
            Dim condBuilder As New ClsConditionBuilder
            Dim amount As Long

            Dim start As DateTime
            Dim [end] As DateTime

            ClsApp.DatePeriod.Current.Month(start, [end])

            sql = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 2 "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, start, [end], True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            Dim ws_NoOfLost As Long = clsDataStore.Access.GetSingleValue(sql)
            condBuilder = Nothing

            condBuilder = New ClsConditionBuilder
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 2 "
            condBuilder.BaseQuery = sql
            condBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, start, [end], True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            amount = clsDataStore.Access.GetSingleValue(sql)

            lblLostLeads.Text = ws_NoOfLost
            lblLostAmount.Text = Format(amount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Counts the follow-ups dated in the period whose enquiry belongs to this employee. Although
    ''' the join is a LEFT JOIN, a follow-up with no matching enquiry has a null enq.empID, which
    ''' never satisfies the equality, so such follow-ups are not counted.
    ''' </summary>
    Private Sub wp_Fill_FupContacted()
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ws_noOfFup As Long

            Dim condBuilder As New ClsConditionBuilder
            Dim sql As String

            Dim lastMonthStartDate As DateTime
            Dim lastMonthEndDate As DateTime

            ClsApp.DatePeriod.Current.Month(lastMonthStartDate, lastMonthEndDate)

            sql = " SELECT COUNT(fupID) FROM Followup " & _
                " LEFT JOIN Enquiry AS enq ON Followup.enqID=enq.enqID "
            condBuilder.BaseQuery = sql
            condBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            ' The table alias enq is needed here because both tables can carry an enquiry link,
            ' and the employee is read from the enquiry side.
            condBuilder.Add("enq.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ws_noOfFup = clsDataStore.Access.GetSingleValue(sql)

            ' The count is kept in the form-level field rather than shown in a label by this
            ' method. If the query fails, the field keeps its previous value.
            wl_NoOfFup = ws_noOfFup

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Counts the quotation headers dated in the period for this employee and sums their
    ''' qhNetAmount, writing both to the quotation labels.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim condBuilder As New ClsConditionBuilder
            Dim sql As String
            Dim ws_AmountOfQuot As Long

            Dim lastMonthStartDate As DateTime
            Dim lastMonthEndDate As DateTime

            ClsApp.DatePeriod.Current.Month(lastMonthStartDate, lastMonthEndDate)

            sql = " SELECT COUNT(qhID) FROM QuotationHeader "
            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            Dim ws_NoOfQuot As Long = clsDataStore.Access.GetSingleValue(sql)
            condBuilder = Nothing

            condBuilder = New ClsConditionBuilder
            ' The header total is summed as stored, so discounts and taxes are not added or
            ' removed here.
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader "
            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ws_AmountOfQuot = clsDataStore.Access.GetSingleValue(sql)

            lblQuotCount.Text = ws_NoOfQuot
            lblQuotAmount.Text = Format(ws_AmountOfQuot, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sums qdDiscountAmount across detail lines. The date and employee filters reach each line
    ''' through its joined header, so a quotation with three discounted lines adds all three
    ''' amounts.
    ''' </summary>
    Private Sub wp_Fill_Discount_Amount()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ws_AmountOfQuotDiscount As Long
            Dim condBuilder As New ClsConditionBuilder

            Dim lastMonthStartDate As DateTime
            Dim lastMonthEndDate As DateTime

            ClsApp.DatePeriod.Current.Month(lastMonthStartDate, lastMonthEndDate)

            condBuilder = New ClsConditionBuilder
            Dim sql As String
            ' A detail line with no matching header gets a null qhDate from the LEFT JOIN and so
            ' falls outside the Between range.
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qdDiscountAmount)", 0) & " FROM QuotationDetails Left Join QuotationHeader on QuotationDetails.qhID = QuotationHeader.qhID"
            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ws_AmountOfQuotDiscount = clsDataStore.Access.GetSingleValue(sql)

            lblDiscountAmount.Text = Format(ws_AmountOfQuotDiscount, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Has the same shape as the discount figure, but sums qtaxAmount over QuotationTax rows, so a
    ''' quotation with two tax rows adds both.
    ''' </summary>
    Private Sub wp_Fill_Tax_Amount()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ws_AmountOfQuotTax As Long
            Dim condBuilder As New ClsConditionBuilder

            Dim lastMonthStartDate As DateTime
            Dim lastMonthEndDate As DateTime

            ClsApp.DatePeriod.Current.Month(lastMonthStartDate, lastMonthEndDate)

            condBuilder = New ClsConditionBuilder
            Dim sql As String
            ' Tax rows with no matching header get a null qhDate and are left out by the date
            ' condition.
            sql = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qtaxAmount)", 0) & " FROM QuotationTax Left Join QuotationHeader on QuotationTax.qhID = QuotationHeader.qhID"
            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lastMonthStartDate, lastMonthEndDate, True)
            condBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, , True)
            sql = condBuilder.GetQuery
            ws_AmountOfQuotTax = clsDataStore.Access.GetSingleValue(sql)

            lblTaxAmount.Text = Format(ws_AmountOfQuotTax, "##,##,##,###")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Counts this employee's quotation headers in the period per type name and binds the result to
    ''' the shared quotation pie.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotType()
        Me.Cursor = Cursors.WaitCursor
        Dim condBuilder As New ClsConditionBuilder
        Try
            lblPchartQuotation.Text = "Quotation Type ..."
            ws_PieChartTitle_Quotation = "Quotation Type"

            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)

            Dim sql As String
            ' The LEFT JOIN keeps quotations with no type; they are grouped under a null name,
            ' which becomes "-NONE-" in whatever row it lands.
            sql = " SELECT usrChild.usrcName AS [Quotation Type]," & _
                  "Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] " & _
                  "FROM QuotationHeader LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID" & _
                  " WHERE QuotationHeader.empID = " & ObjectForm.gl_EmpID & " "

            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)

            sql = condBuilder.GetQuery
            ' As in the closure pies, grouping is appended only after the builder has added the
            ' date condition.
            sql += " GROUP BY usrChild.usrcName"

            Dim Dt As DataTable = clsDataStore.Access.FillStatement(sql)

            If Dt.Rows.Count > 0 Then
                gp_LabelNullGroup(Dt, "Quotation Type", "-NONE-")
            End If

            ' This chart is also written by the brand and customer pies, so its contents follow
            ' the last of the three to run.
            ucPieChartQuotations.DataSource = Dt

            Dt = Nothing
            condBuilder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sums qdQty per product name and binds the result to ucPieChartProducts. Unlike the other
    ''' pies, it sets no label or title field. For a quotation with lines A qty 3, A qty 2 and B qty
    ''' 5, the slices are A=5 and B=5.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotProduct()
        Me.Cursor = Cursors.WaitCursor
        Dim condBuilder As New ClsConditionBuilder
        Try
            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)

            Dim sql As String
            ' A header with no detail lines still comes through the first LEFT JOIN, with a null
            ' product and a null quantity, so it adds to the null-named group without adding any
            ' quantity.
            sql = "select Product.prodName as [Product] , SUM(QuotationDetails.qdQty) AS [Count],0.01 AS [%] " & _
                  "FROM ((QuotationHeader LEFT JOIN QuotationDetails " & _
                  "on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Product on QuotationDetails.prodID= Product.prodID)" & _
                  " WHERE QuotationHeader.empID = " & ObjectForm.gl_EmpID & " "


            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            sql = condBuilder.GetQuery
            sql += " GROUP BY Product.prodName"

            Dim Dt As DataTable = clsDataStore.Access.FillStatement(sql)

            If Dt.Rows.Count > 0 Then
                ' Null product names, whether from headers without lines or from lines without a
                ' matching product, are shown under this label.
                gp_LabelNullGroup(Dt, "Product", "-NONE-")
            End If

            ucPieChartProducts.DataSource = Dt

            Dt = Nothing
            condBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Counts detail lines per brand name rather than summing quantities. With the lines A qty 3, A
    ''' qty 2 and B qty 5 from the same brand X, the X slice shows 3, not 10.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotBrand()
        Me.Cursor = Cursors.WaitCursor
        Dim condBuilder As New ClsConditionBuilder
        Try
            lblPchartQuotation.Text = "Brand ..."
            ws_PieChartTitle_Quotation = "Brand"

            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)


            Dim sql As String
            ' Count(qdID) skips the nulls produced for headers that have no lines, so such headers
            ' can give the null brand group a count of 0.
            sql = "select Brand.bndName as [Brand] , Count(QuotationDetails.qdID) AS [Count],0.01 AS [%] " & _
                  "FROM ((QuotationHeader LEFT JOIN QuotationDetails " & _
                  "on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Brand on QuotationDetails.bndID= Brand.bndID)" & _
                  " WHERE QuotationHeader.empID = " & ObjectForm.gl_EmpID & " "


            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            sql = condBuilder.GetQuery
            sql += " GROUP BY Brand.bndName"

            Dim Dt As DataTable = clsDataStore.Access.FillStatement(sql)

            If Dt.Rows.Count > 0 Then
                gp_LabelNullGroup(Dt, "Brand", "-NONE-")
            End If

            ' This pie writes the same chart and title field as the quotation-type and customer
            ' pies.
            ucPieChartQuotations.DataSource = Dt

            Dt = Nothing
            condBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Counts quotation headers per customer name for this employee in the period. Customers with
    ''' the same name merge into one slice, and headers with no matching customer form the null
    ''' group.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotCustomers()
        Me.Cursor = Cursors.WaitCursor

        Dim condBuilder As New ClsConditionBuilder
        Try
            lblPchartQuotation.Text = "Customer ..."
            ws_PieChartTitle_Quotation = "Customer"

            Dim StartDate As DateTime
            Dim EndDate As DateTime

            ClsApp.DatePeriod.Current.Month(StartDate, EndDate)

            Dim sql As String
            sql = "select Customer.cusName as [Customer] , Count(QuotationHeader.qhID) AS [Count],0.01 AS [%] " & _
                  "FROM QuotationHeader LEFT JOIN Customer on QuotationHeader.cusID= Customer.cusID" & _
                  " WHERE QuotationHeader.empID = " & ObjectForm.gl_EmpID & " "


            condBuilder.BaseQuery = sql
            condBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, StartDate, EndDate, True)
            sql = condBuilder.GetQuery
            sql += " GROUP BY Customer.cusName"

            Dim Dt As DataTable = clsDataStore.Access.FillStatement(sql)

            If Dt.Rows.Count > 0 Then
                ' The null customer group is relabelled here, and an empty result is bound to the
                ' shared quotation chart unchanged.
                gp_LabelNullGroup(Dt, "Customer", "-NONE-")
            End If

            ucPieChartQuotations.DataSource = Dt

            Dt = Nothing
            condBuilder = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
