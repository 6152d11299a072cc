' Drill-down and chart-menu handlers for the dashboard form. Each wp_Dash_ routine first checks a
' dashboard summary value and stops with a message when there is nothing to show. It then builds
' an Access SQL SELECT, hands it to ClsConditionBuilder with an employee filter on gl_EmpID and a
' current-month date range, and opens the final query in a maximized frmZoomDetails MDI child. The
' pie-chart handlers do four jobs: they replace the chart's no-data text, pass a chart's
' DataSource to a modal frmMISZoom, open context menus from labels, and call wp_Fill_Piechart
' routines from menu items. Every handler reports exceptions in a message box.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'confgiuration settings for execl

#Region "Private Sub wp_Dash_Lead_Won()"
    ''' <summary>
    ''' Opens the list of leads whose status id equals the literal in the WHERE clause, limited to
    ''' the logged-in employee and to status dates in the current month.
    ''' </summary>
    Private Sub wp_Dash_Lead_Won()
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder
            ' CType parses the label text, so "0" stops here with a message and "12" goes on. Text
            ' that is not a number, such as an empty label, throws an InvalidCastException, which
            ' the Catch below reports.
            If CType(lblWonLeads.Text, Double) = 0 Then
                MsgBox("No Won Leads.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            ' The two dates are declared without values and used later as the Between range, so
            ' this call must fill both of them by reference.
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)
            ' Access SQL needs every join after the first pair of tables wrapped in parentheses.
            ' There are eight opening parentheses after FROM for nine joins, so adding or removing
            ' a join means changing that count too. usrChild is joined under several aliases so
            ' that each lookup name (reason, region, customer type, source, payment mode) becomes
            ' its own column.
            ls_Select = " SELECT Enquiry.enqID AS [Lead No]," & _
             " Enquiry.enqDate AS [Lead Date], " & _
             ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
             " Customer.cusName AS [Customer]," & _
             "Enquiry.enqName AS [Name], " & _
             " Enquiry.enqContactPerson AS [Contact Person] ," & _
             " Enquiry.enqAddress AS [Address], " & _
             " Enquiry.enqTelephone AS [Telephone No]," & _
             " Enquiry.enqMoblie AS [Mobile No]," & _
             " Enquiry.enqEmail AS [Email]," & _
             " Enquiry.enqWebsite AS [Website], " & _
             "  CusType.usrcName AS [Customer Type],source.usrcName AS [Source], " & _
             "sysChild.syscName AS Closure, " & _
             " usrChild.usrcName AS Reason," & _
             " Enquiry.enqStatusDate AS [Won Date],enqRefferredby AS [Referred By], " & _
             " Enquiry.enqStatusRemarks AS [Won Notes]," & _
             " enqAmount AS [Amount],Enquiry.enqBookedAmount AS [Won Amount], " & _
             " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region, " & _
             " Enquiry.enqPaymentDate AS [Payment Date]," & _
             " [Payment Mode].usrcName AS [Payment Mode]," & _
             " Enquiry.enqBankName AS [Bank Name]," & _
             " Enquiry.enqChequeNo AS [Cheque No]," & _
             " Enquiry.enqAmountPaid AS [Amount Paid], " & _
             " Enquiry.enqPaymentRemark AS [Payment Notes], Employee.empName AS [Assigned To]," & _
             "T1.tName AS [Team] " & _
             " FROM ((((((((Enquiry" & _
             " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
             " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
             " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
             " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
             " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
             " LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
             " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
             " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID)" & _
             " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
             " WHERE Enquiry.enqStatus_syscID = 1 "

            ' The fixed status filter stays in the base query, while the per-user and per-month
            ' filters are added as builder conditions.
            lb_ConditionBuilder.BaseQuery = ls_Select
            ' This filters on the joined Employee.empID. Because of the LEFT JOIN on
            ' Enquiry.empID, only leads whose employee row matches gl_EmpID are kept.
            lb_ConditionBuilder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                        ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lb_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                                                    ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)
            ' GetQuery returns the full statement, base query plus the conditions added above, and
            ' that statement is what the detail form receives.
            ls_Select = lb_ConditionBuilder.GetQuery

            ' The shared reference is overwritten on each drill-down. It points only to the newest
            ' detail window, and earlier windows stay open as their own MDI children.
            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                ' The title, query and export permission are set before Show, so they are in place
                ' by the time the form is displayed.
                .pTitle = "Won Leads"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                ' Making the detail form an MDI child of ow_Main keeps it inside the main window
                ' rather than as a separate top-level form.
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With

        Catch ex As Exception
            ' Errors from parsing the label, building the query or opening the form all end here.
            ' The dashboard stays open and nothing is rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Private Sub wp_Dash_Lead_Lost()"
    ''' <summary>
    ''' Same flow as wp_Dash_Lead_Won, but for a different status literal. It has no payment
    ''' columns, filters on Enquiry.empID directly, and uses the Lost Leads title.
    ''' </summary>
    Private Sub wp_Dash_Lead_Lost()
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder

            ' A non-numeric label throws here and is reported by the Catch, just as in the
            ' won-leads routine.
            If CType(lblLostLeads.Text, Double) = 0 Then
                MsgBox("No Lost Leads.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)

            ' This query has seven parentheses after FROM for eight joins, because there is no
            ' payment-mode lookup. The Access join nesting count must follow any change to the
            ' joins.
            ls_Select = " SELECT Enquiry.enqID AS [Lead No]," & _
             " Enquiry.enqDate AS [Lead Date], " & _
             ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
             " Customer.cusName AS [Customer]," & _
             "Enquiry.enqName AS [Name], " & _
             " Enquiry.enqContactPerson AS [Contact Person] ," & _
             " Enquiry.enqAddress AS [Address], " & _
             " Enquiry.enqTelephone AS [Telephone No]," & _
             " Enquiry.enqMoblie AS [Mobile No]," & _
             " Enquiry.enqEmail AS [Email]," & _
             " Enquiry.enqWebsite AS [Website], " & _
             "  CusType.usrcName AS [Customer Type],source.usrcName AS [Source], " & _
             "sysChild.syscName AS Closure, " & _
             " usrChild.usrcName AS Reason," & _
             " Enquiry.enqStatusDate AS [Lost Date],enqRefferredby AS [Referred By], " & _
             " Enquiry.enqStatusRemarks AS [Lost Notes]," & _
             " enqAmount AS [Amount], Region.usrcName AS Region, " & _
             " Employee.empName AS [Assigned To]," & _
             "T1.tName AS [Team] " & _
             " FROM (((((((Enquiry" & _
             " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
             " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
             " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
             " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
             " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
             " LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
             " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
             " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
             " WHERE Enquiry.enqStatus_syscID = 2 "

            lb_ConditionBuilder.BaseQuery = ls_Select
            ' The employee filter is on the lead's own empID, so rows are not affected by whether
            ' a matching Employee row exists.
            lb_ConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                        ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lb_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                                                    ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)
            ' The status date range means a lead counts in the month its status was set, not the
            ' month it was created.
            ls_Select = lb_ConditionBuilder.GetQuery

            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                .pTitle = "Lost Leads"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Private Sub wp_Dash_FollowUp_Contacted()"
    ''' <summary>
    ''' Lists follow-up rows for the current month, with lead, customer, region and team details
    ''' pulled in through the enquiry each follow-up belongs to.
    ''' </summary>
    Private Sub wp_Dash_FollowUp_Contacted()
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder
            ' This check uses the count field wl_NoOfFup rather than parsing a label, so no cast
            ' error can occur at this point.
            If wl_NoOfFup = 0 Then
                MsgBox("No Contacted Follow ups.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            ' These bounds are applied below to Followup.fupDate, the date the follow-up was made.
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)

            ' The base query has no WHERE clause of its own, so all filtering comes from the two
            ' builder conditions. There are five parentheses for six joins in Access nesting
            ' style. Region, customer and team are reached through Enquiry, so a follow-up with no
            ' matching enquiry shows blanks in those columns.
            ls_Select = "SELECT Followup.enqID AS [Lead No], Customer.cusName AS [Customer], " & _
             "Enquiry.enqName AS [Name],enqAddress AS [Address],enqTelephone AS [Telephone],enqMoblie AS [Mobile]," & _
             "enqEmail AS [Email],  Region.usrcName AS Region, " & _
             "Followup.fupDate AS [Followup Date], " & _
             ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
             " AS [Followup Time], FollowupType.usrcName AS [Followup Type], " & _
             " Followup.fupRemarks AS [Followup Notes], " & _
             " Followup.fupNextDate AS [Next Followup Date], " & _
             ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
             " " & _
             " AS [Next Followup Time], " & _
             " Followup.fupNextRemarks AS [Next Followup Notes],Employee.empName AS [Assigned To], " & _
             " T1.tName AS [Team] " & _
             " FROM (((((Followup LEFT JOIN Employee ON Followup.empID = Employee.empID) " & _
             " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
             " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
             " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
             " LEFT JOIN usrChild AS FollowupType ON Followup.fupType_usrcID = FollowupType.usrcID)" & _
             " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID "

            lb_ConditionBuilder.BaseQuery = ls_Select
            ' The employee filter tests the enquiry's owner, while the Assigned To column shows
            ' the employee joined from the follow-up row.
            lb_ConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                        ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lb_ConditionBuilder.Add("Followup.fupDate", ClsConditionBuilder.ComparisionOperator.Between, _
                                                        ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)
            ' The detail form is opened the same way as in the lead drill-downs, so the previous
            ' shared reference is replaced.
            ls_Select = lb_ConditionBuilder.GetQuery
            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                .pTitle = "Contacted Follow ups"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Private Sub wp_Dash_Quotation()"
    ''' <summary>
    ''' Lists the current month's quotation headers for the employee, joining the lead, the assigned
    ''' employee and the team.
    ''' </summary>
    Private Sub wp_Dash_Quotation()
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder
            ' The quotation count label must hold a number. Zero stops with a message, and any
            ' other text that cannot be converted is reported by the Catch.
            If CType(lblQuotCount.Text, Double) = 0 Then
                MsgBox("No Quotations.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)

            ' QuotationHeader is aliased qh, so the builder conditions below must use the qh.
            ' prefix. The selected columns are left unqualified because no joined table shares
            ' those names.
            ls_Select = "SELECT qhno AS [Quotation No],qhdate AS [Quotation Date], qhName AS [Name]," & _
                        "qhgrossamount AS [Gross Amount],qhtaxamount AS [Tax Amount], " & _
                        "qhnetamount AS [Net Amount],Employee.empName AS [Assigned To], " & _
                        "T1.tName AS [Team] " & _
                        " FROM ((QuotationHeader AS qh LEFT JOIN Enquiry ON qh.enqID = Enquiry.enqID) LEFT JOIN Employee ON qh.empID = Employee.empID)" & _
                        " LEFT JOIN Team AS T1 ON qh.tID = T1.tID "
            lb_ConditionBuilder.BaseQuery = ls_Select
            lb_ConditionBuilder.Add("qh.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                         ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            ' The month range is tested against the quotation date, so a quotation appears in the
            ' month it was dated.
            lb_ConditionBuilder.Add("qh.qhdate", ClsConditionBuilder.ComparisionOperator.Between, _
                                                         ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)

            ' The final query combines the header base query with both conditions before the
            ' detail form is created.
            ls_Select = lb_ConditionBuilder.GetQuery
            go_frmZoomDetails = New frmZoomDetails


            With go_frmZoomDetails
                .pTitle = "Quotation"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try




    End Sub
#End Region

#Region "wp_Dash_QuotDiscountAmount()"
    ''' <summary>
    ''' Lists quotation line items for the employee's quotations dated this month, with product,
    ''' quantity, rate and discount columns.
    ''' </summary>
    Private Sub wp_Dash_QuotDiscountAmount()
        ' The wait cursor is set outside the Try and reset after End Try, so every path through
        ' this routine restores it.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder
            ' Only a blank label stops here. Any other text, including a zero amount, goes on to
            ' open the list.
            If lblDiscountAmount.Text = "" Then
                MsgBox("No Discount.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Exit Try is used instead of Exit Sub so that control reaches the cursor reset
                ' after End Try. An Exit Sub here would leave the wait cursor showing.
                Exit Try
            End If

            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)

            ' The query starts from QuotationDetails and left-joins the header. Because the
            ' filters test header columns, detail rows with no matching header drop out of the
            ' result.
            ls_Select = "select QuotationHeader.qhNo As [Quotation No.],QuotationHeader.qhDate As [Date], QuotationHeader.qhName AS [Name], " & _
                        "Product.prodName AS [Product Name],QuotationDetails.qdQty AS [Quantity],QuotationDetails.qdRate AS [Rate], " & _
                        "QuotationDetails.qdDiscountPercentage AS [Discount %], QuotationDetails.qdDiscountAmount AS [Discount],QuotationDetails.qdAmount As [Total] " & _
                        "from ((QuotationDetails Left Join Product on Product.prodID=QuotationDetails.prodID) Left Join QuotationHeader " & _
                        "on QuotationDetails.qhID=QuotationHeader.qhID) "
            lb_ConditionBuilder.BaseQuery = ls_Select
            ' The table name is written in full because this query has no alias for
            ' QuotationHeader.
            lb_ConditionBuilder.Add("QuotationHeader.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                    ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lb_ConditionBuilder.Add("QuotationHeader.qhdate", ClsConditionBuilder.ComparisionOperator.Between, _
                                    ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)
            ' The returned statement has the same shape as the other drill-downs: base query plus
            ' employee and month conditions.
            ls_Select = lb_ConditionBuilder.GetQuery
            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                .pTitle = "Quotation Discount"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()
            End With
        Catch ex As Exception
            ' On error the message is shown and control falls through to the cursor reset below.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This reset runs after both normal completion and a caught exception, because the Catch
        ' does not rethrow.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "wp_Dash_QuotTaxAmount()"
    ''' <summary>
    ''' Lists the tax lines of the employee's quotations dated this month: taxable item, taxable
    ''' amount, tax type, rate and amount.
    ''' </summary>
    Private Sub wp_Dash_QuotTaxAmount()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Select As String
            Dim lb_ConditionBuilder As New ClsConditionBuilder
            ' As in the discount drill-down, only a blank label blocks the list, and Exit Try
            ' keeps the cursor reset reachable.
            If lblTaxAmount.Text = "" Then
                MsgBox("No Tax.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            Dim ldt_Month_From As Date
            Dim ldt_Month_To As Date
            Call clsApp.DatePeriod.Current.Month(ldt_Month_From, ldt_Month_To)

            ' The query starts from QuotationTax, with Tax for the type name and QuotationHeader
            ' for number, date and name. Filtering on header columns removes tax rows whose header
            ' is missing.
            ls_Select = "select QuotationHeader.qhNo As [Quotation No.],QuotationHeader.qhDate As [Date], QuotationHeader.qhName AS [Name], " & _
            "QuotationTax.qtaxTaxableItem As [Taxable Item],QuotationTax.qtaxTaxableAmount AS [Taxable Amount], " & _
            "Tax.taxName As [Tax Type],QuotationTax.qtaxPercentage AS [Tax %], QuotationTax.qtaxAmount AS [Tax Amount]" & _
            "from ((QuotationTax Left Join Tax ON QuotationTax.taxID=Tax.taxID)Left Join QuotationHeader on QuotationTax.qhID=QuotationHeader.qhID)"
            lb_ConditionBuilder.BaseQuery = ls_Select
            lb_ConditionBuilder.Add("QuotationHeader.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                    ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            ' The date range is applied to the header date, so tax lines follow their quotation's
            ' month.
            lb_ConditionBuilder.Add("QuotationHeader.qhdate", ClsConditionBuilder.ComparisionOperator.Between, _
                                    ClsConditionBuilder.DataType.DateType, ldt_Month_From, ldt_Month_To, True)
            ls_Select = lb_ConditionBuilder.GetQuery
            go_frmZoomDetails = New frmZoomDetails
            With go_frmZoomDetails
                .pTitle = "Quotation Tax"
                .pQuery = ls_Select
                .pCanExportToExcel = wb_CanExportToExcel
                .Focus()
                .MdiParent = ow_Main
                .WindowState = FormWindowState.Maximized
                .Show()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Restores the cursor set at the top, whether or not the drill-down succeeded.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "ucPieChartLead_InvalidDataReceived"
    ''' <summary>
    ''' When the lead pie chart gets data it cannot plot, the chart's invalid-data text is replaced
    ''' with a centered gray "No Data." label.
    ''' </summary>
    Private Sub ucPieChartLead_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartLead.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, _
                                                         System.Drawing.FontStyle.Bold)
            ' Best-fit sizing is turned off so the fixed 12-point bold font set above is used as
            ' given.
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "ucPieChartQuotType_InvalidDataReceived"
    ''' <summary>
    ''' Same no-data styling as the lead chart, applied to the quotations pie chart.
    ''' </summary>
    Private Sub ucPieChartQuotType_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucPieChartQuotations.InvalidDataReceived
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, _
                                                         System.Drawing.FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "ucPieChartClosure_InvalidDataReceived()"
    ''' <summary>
    ''' Applies the same no-data label styling to whichever chart's invalid-data event is connected
    ''' to it. This method has no Handles clause, so it runs only for events wired to it at run
    ''' time.
    ''' </summary>
    Private Sub ucPieChartClosure_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
        Try
            e.Text = "No Data."
            e.LabelStyle.FontColor = System.Drawing.Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12, _
                                                         System.Drawing.FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
#End Region

#Region "Private Sub tsmiLeadZoom_Click()"
    ''' <summary>
    ''' Opens the lead pie chart's current data in a modal frmMISZoom under the lead chart title.
    ''' </summary>
    Private Sub tsmiLeadZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeadZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ltbl_dt As New System.Data.DataTable
            Dim lfrm_MisZoom As New frmMISZoom
            lfrm_MisZoom.pTitle = ws_PieChartTitle_Lead
            ' The same export permission flag that controls Excel export elsewhere also controls
            ' PNG export here.
            lfrm_MisZoom.pCanExportToPng = wb_CanExportToExcel
            ' DataSource is assigned into a DataTable variable. If the chart holds some other kind
            ' of source, the conversion throws and the Catch reports it.
            ltbl_dt = ucPieChartLead.DataSource
            lfrm_MisZoom.pDataTable = ltbl_dt
            ' ShowDialog blocks until the zoom window closes. A form shown this way is not
            ' disposed when it closes, so the explicit Dispose on the next line releases it.
            lfrm_MisZoom.ShowDialog()
            lfrm_MisZoom.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Private Sub tsmiQuotZoom_Click()"
    ''' <summary>
    ''' Same zoom flow as the lead chart, using the quotations chart's data and title.
    ''' </summary>
    Private Sub tsmiQuotZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuotZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ltbl_dt As New System.Data.DataTable
            Dim lfrm_MisZoom As New frmMISZoom
            lfrm_MisZoom.pTitle = ws_PieChartTitle_Quotation
            lfrm_MisZoom.pCanExportToPng = wb_CanExportToExcel
            ltbl_dt = ucPieChartQuotations.DataSource
            lfrm_MisZoom.pDataTable = ltbl_dt
            lfrm_MisZoom.ShowDialog()
            lfrm_MisZoom.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Private Sub lblPchartLead_Click"
    ''' <summary>
    ''' Clicking the chart label opens the enquiry context menu at offset (10, 15) inside the label,
    ''' so the label works as a menu button.
    ''' </summary>
    Private Sub lblPchartLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPchartLead.Click
        Try
            Me.cmsEnquiry.Show(lblPchartLead, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Private Sub lblPchartFupType_Click"
    ''' <summary>
    ''' Opens the quotation chart's context menu at the same offset inside the quotation chart
    ''' label.
    ''' </summary>
    Private Sub lblPchartFupType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPchartQuotation.Click
        Try
            Me.cmsQuotation.Show(lblPchartQuotation, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' InitializeComponent has to run first because it creates the context menus. Setting Renderer
    ''' before that would hit menus that do not exist yet.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmsEnquiry.Renderer = New ClsToolbarRenderer()
        ' Each of the four context menus gets its own ClsToolbarRenderer instance.
        cmsQuotation.Renderer = New ClsToolbarRenderer()
        cmsOverview.Renderer = New ClsToolbarRenderer()
        cmsClosure.Renderer = New ClsToolbarRenderer()
    End Sub
#Region "Private Sub tsmiLeadType_Click()"
    ''' <summary>
    ''' Refills a pie chart through wp_Fill_Piechart_LeadType. The cursor calls sit outside the Try,
    ''' so the arrow cursor comes back even when the fill throws.
    ''' </summary>
    Private Sub tsmiLeadType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLeadType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_LeadType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Private Sub tsmiSource_Click()"
    ''' <summary>
    ''' Calls wp_Fill_Piechart_Soruce under a wait cursor and reports any failure without leaving
    ''' the cursor busy.
    ''' </summary>
    Private Sub tsmiSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSource.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Soruce()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Private Sub tsmiPriority_Click()"
    ''' <summary>
    ''' Calls wp_Fill_Piechart_Priority under a wait cursor. Errors are shown and the cursor is
    ''' always reset.
    ''' </summary>
    Private Sub tsmiPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPriority.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Priority()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Private Sub tsmiStage_Click()"
    ''' <summary>
    ''' Calls wp_Fill_Piechart_Stage, with the same wait-cursor and message-box handling as the
    ''' other menu items.
    ''' </summary>
    Private Sub tsmiStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiStage.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Stage()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region


#Region "Private Sub tsmiRegion_Click()"
    ''' <summary>
    ''' Calls wp_Fill_Piechart_Region. The cursor is restored after the Try whether or not the fill
    ''' succeeds.
    ''' </summary>
    Private Sub tsmiRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRegion.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill_Piechart_Region()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
