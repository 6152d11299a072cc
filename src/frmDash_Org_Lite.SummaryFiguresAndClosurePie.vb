' Fills a dashboard form with enquiry figures and a pie chart of closed enquiries by status. The
' "new", "won", "lost" and "contacted" figures cover the current month, from the two dates that
' clsApp.DatePeriod.Current.Month fills by reference; the "open" and "pending" figures have no
' date window. Each fill method builds its SQL with ClsConditionBuilder by setting a base query,
' adding conditions and calling GetQuery. It then runs the SQL through clsDataStore.Access and
' writes the result to a label or to a chart's DataSource. The fill methods show a wait cursor
' while they run, report any exception in a message box, and then restore the arrow cursor. The
' chart handlers replace an unusable chart with a grey "No Data." caption.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports System.Drawing
Imports Infragistics.UltraChart.Resources.Appearance
Imports System.Math
Imports Infragistics.UltraChart.Core.Primitives

Partial Public Class frmDash_Org_Lite
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "Working"

    ''' <summary>
    ''' Counts enquiries whose enqDate falls in the current month and sums their enqAmount, using
    ''' two separate scalar queries that share one date window.
    ''' </summary>
    Private Sub wp_Fill_New()

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim iCount As Long
            Dim iAmount As Long
            Dim cCon As New ClsConditionBuilder
            Dim sSQL As String
            Dim dFDate As DateTime
            Dim dTDate As DateTime
            ' Both queries use these same two dates, so the count and the amount describe the same
            ' set of enquiries.
            clsApp.DatePeriod.Current.Month(dFDate, dTDate)

            sSQL = "SELECT COUNT(enqID) FROM Enquiry "
            cCon.BaseQuery = sSQL
            cCon.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()

            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            ' A new builder is used so the sum query is built only from its own base query and
            ' conditions, not from those added for the count.
            cCon = Nothing
            cCon = New ClsConditionBuilder
            ' The SUM is passed to FieldIsNull with 0; a month with no rows would otherwise give a
            ' NULL sum, and CLng on DBNull throws, so the Catch would show an error.
            sSQL = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry "
            cCon.BaseQuery = sSQL
            cCon.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()

            ' CLng rounds any fraction to a whole number, with ties going to the even value; for
            ' example 1234.5 becomes 1234.
            iAmount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            ' The Long is converted to text implicitly when it is assigned to the label.
            lblNewLeads.Text = iCount
            ' In a .NET custom format, commas between # placeholders only switch on grouping with
            ' the culture's group sizes, so under 3-digit grouping 12345678 shows as 12,345,678; a
            ' value of 0 formats as an empty string.
            lblNewAmount.Text = Format(iAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts and sums every enquiry with status id 0. No date condition is added, so these totals
    ''' are not limited to the current month.
    ''' </summary>
    Private Sub wp_Fill_Open()

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim iCount As Long
            Dim iAmount As Long
            Dim cCon As New ClsConditionBuilder
            Dim sSQL As String

            sSQL = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 0"
            cCon.BaseQuery = sSQL
            ' No condition is added, so the builder receives only the base query, which already
            ' contains its WHERE.
            sSQL = cCon.GetQuery
            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            cCon = Nothing
            cCon = New ClsConditionBuilder
            sSQL = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 0 "
            cCon.BaseQuery = sSQL
            sSQL = cCon.GetQuery()

            iAmount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            lblOpenLeads.Text = iCount
            lblOpenAmount.Text = Format(iAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts enquiries with status id 1 and sums enqBookedAmount rather than enqAmount.
    ''' </summary>
    Private Sub wp_Fill_Won()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim iCount As Long
            Dim iAmount As Long
            Dim cCon As New ClsConditionBuilder
            Dim sSQL As String
            Dim dFDate As DateTime
            Dim dTDate As DateTime

            clsApp.DatePeriod.Current.Month(dFDate, dTDate)

            sSQL = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 1 "
            cCon.BaseQuery = sSQL
            ' This filter is on enqStatusDate, not enqDate, so an enquiry is counted in the month
            ' its status was set, whenever it was raised.
            cCon.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()
            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            cCon = Nothing
            cCon = New ClsConditionBuilder
            sSQL = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqBookedAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 1 "
            cCon.BaseQuery = sSQL
            cCon.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()
            iAmount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            lblWonLeads.Text = iCount
            lblWonAmount.Text = Format(iAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts enquiries with status id 2 whose enqStatusDate is in the month, and sums their
    ''' enqAmount.
    ''' </summary>
    Private Sub wp_Fill_Lost()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim iCount As Long
            Dim iAmount As Long
            Dim cCon As New ClsConditionBuilder
            Dim sSQL As String
            Dim dFDate As DateTime
            Dim dTDate As DateTime


            clsApp.DatePeriod.Current.Month(dFDate, dTDate)

            sSQL = "SELECT COUNT(enqID) FROM Enquiry WHERE enqStatus_syscID = 2 "
            cCon.BaseQuery = sSQL
            cCon.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
              ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()
            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            cCon = Nothing
            cCon = New ClsConditionBuilder
            sSQL = "SELECT " & ClsFieldParser.FieldIsNull("SUM(enqAmount)", 0) & " FROM Enquiry WHERE enqStatus_syscID = 2 "
            cCon.BaseQuery = sSQL
            cCon.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()
            iAmount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            lblLostLeads.Text = iCount
            lblLostAmount.Text = Format(iAmount, "##,##,##,###")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts open enquiries (status 0) with an empID above 0 whose next follow-up date is today or
    ''' earlier, or is not set.
    ''' </summary>
    Private Sub wp_Fill_FupPending()

        Me.Cursor = Cursors.WaitCursor

        Dim iCount As Long
        Dim sSQL, sSQL1 As String
        ' These are declared outside the Try, unlike in the other fill methods, but they are used
        ' only inside it.
        Dim cCon, cCon1 As ClsConditionBuilder
        Try

            ' cCon1 builds the full query. cCon has no base query, so its output is used only as a
            ' fragment for the date test.
            cCon1 = New ClsConditionBuilder
            cCon = New ClsConditionBuilder
            sSQL1 = " SELECT " & ClsFieldParser.FieldIsNull("COUNT(enqID)", 0) & " FROM Enquiry  WHERE enqStatus_syscID = 0 "
            cCon1.BaseQuery = sSQL1
            cCon1.Add("empID", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
            sSQL1 = cCon1.GetQuery()
            'nextfupdate
            cCon.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
             ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, True)
            ' Now.Date drops the time of day, so an enquiry due today counts for the whole day.
            sSQL = cCon.GetQuery()
            ' The parentheses keep the OR inside the date test. For example, an open enquiry with
            ' empID 5 and no next date is counted, but one due tomorrow is not.
            sSQL = " AND (" & sSQL & " Or Enquiry.enqNextFupDate Is Null) "
            'total query
            sSQL1 = sSQL1 & sSQL
            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL1))
            lblPendingLeads.Text = iCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Counts Followup rows dated in the current month, with no filter on enquiry status or
    ''' employee.
    ''' </summary>
    Private Sub wp_Fill_FupContacted()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim iCount As Long
            Dim dFDate As DateTime
            Dim dTDate As DateTime

            Dim cCon As New ClsConditionBuilder
            Dim sSQL As String

            clsApp.DatePeriod.Current.Month(dFDate, dTDate)

            sSQL = " SELECT COUNT(fupID) FROM Followup "
            cCon.BaseQuery = sSQL
            cCon.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)
            sSQL = cCon.GetQuery()
            iCount = CLng(clsDataStore.Access.GetSingleValue(sSQL))

            lblContactLeads.Text = iCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Pie Chart Strategy Closure"

    Private Sub wp_Fill_Piechart_Closure()

        Me.Cursor = Cursors.WaitCursor

        Dim sSql As String

        Dim dFDate As DateTime
        Dim dTDate As DateTime

        Dim cCon As New ClsConditionBuilder
        Try

            'Date Period
            clsApp.DatePeriod.Current.Month(dFDate, dTDate)

            ' The WHERE test on sysChild.syscID rejects rows with no matching sysChild, because
            ' NULL > 0 is not true, and it also drops status 0. So open enquiries never appear in
            ' this pie.
            sSql = "SELECT sysChild.syscName AS [Status],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID " & _
             " WHERE sysChild.syscID > 0 "
            cCon.BaseQuery = sSql

            cCon.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
             ClsConditionBuilder.DataType.DateType, dFDate, dTDate, True)

            sSql = cCon.GetQuery()
            ' GROUP BY is appended after GetQuery so that it follows the date condition the
            ' builder adds.
            sSql = sSql & " GROUP BY sysChild.syscName"

            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)

            If dt.Rows.Count > 0 Then
                ' Every row is checked. A null status name there is given a visible label
                ' so its slice is not blank.
                gp_LabelNullGroup(dt, "Status", " - No-Status - ")
            End If

            ' When the chart cannot use the bound table, the ucPcClosure_InvalidDataReceived
            ' handler below shows the "No Data." caption.
            ucPcClosure.DataSource = dt
            ' This clears only the local variable; the chart still holds its reference to the
            ' table.
            dt = Nothing
            cCon = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Replaces the drawing with a centred, dark grey, bold 12-point "No Data." caption. It has no
    ''' Handles clause, so it runs only if it is attached elsewhere.
    ''' </summary>
    Private Sub ucPieChartClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)

        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Best fit is turned off so the fixed font set above is used as it is.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

#End Region

#Region "Button Events"

    ''' <summary>
    ''' Delegates to wp_Close. The cursor is reset after that call returns.
    ''' </summary>
    Private Sub btnDashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDashExit.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Others"

    ''' <summary>
    ''' The designer controls exist only after InitializeComponent, so the fill methods must run
    ''' after construction.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Same body as the closure handler; it has no Handles clause.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)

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
    ''' Same body again, and it also has no Handles clause.
    ''' </summary>
    Private Sub ucPieChartFollowUp_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)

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
    ''' Attached through Handles to chtRevenue, so the revenue chart shows the caption when its data
    ''' cannot be used.
    ''' </summary>
    Private Sub chtRevenue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles chtRevenue.InvalidDataReceived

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
    ''' Rebuilds the dashboard through wp_Fill. No cursor change is made here.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Attached through Handles to the lead-products chart.
    ''' </summary>
    Private Sub ucPcLeadProducts_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPcLeadProducts.InvalidDataReceived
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
    ''' Attached through Handles to ucPcClosure, which wp_Fill_Piechart_Closure binds.
    ''' </summary>
    Private Sub ucPcClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPcClosure.InvalidDataReceived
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
    ''' Gives the chart focus on every pointer move over it. The wait cursor is set and reset within
    ''' the same short call.
    ''' </summary>
    Private Sub ucPcLeadProducts_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucPcLeadProducts.MouseMove

        Me.Cursor = Cursors.WaitCursor
        Try
            ucPcLeadProducts.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Does the same for the closure chart.
    ''' </summary>
    Private Sub ucPcClosure_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucPcClosure.MouseMove

        Me.Cursor = Cursors.WaitCursor
        Try
            ucPcClosure.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

End Class
