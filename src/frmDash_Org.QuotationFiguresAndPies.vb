' Builds the organisation dashboard: headline figures, an employee grid and several pie charts for
' quotations in the current month. Every query follows one pattern: a base SQL string goes to a
' ClsConditionBuilder, a Between condition on the quotation date is added for the range from
' clsApp.DatePeriod.Current.Month, and GetQuery returns the SQL to run. wp_Fill drives all fills,
' at load and on refresh. The quotation pie chart is shared by three fill methods, and the label
' text each one writes decides which of them wp_Fill re-runs. Double-clicking a figure opens
' frmZoomDetails with a detail query for the same month.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frmDash_Org
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form; any exception raised while closing is shown in a message box instead of
    ''' escaping to the caller.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Load clears the figure labels, formats both grids, fills every figure and chart, then
    ''' applies view rights and hides controls; the wait cursor is restored even when a step fails,
    ''' because the reset sits after the Try block.
    ''' </summary>
    Private Sub frmDash_Org_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Try

            Icon = My.Resources.ST_Bg_Icon
            ' Blank labels give the form a known start state; wp_Fill overwrites the count, tax
            ' and discount labels once their queries run.
            Me.Text = ""

            lblWonLeads.Text = ""
            lblLostLeads.Text = ""
            lblQuotCount.Text = ""
            lblTaxAmount.Text = ""
            lblDiscountAmount.Text = ""
            lblCurrMonth.Text = Format(Date.Today.Date, "MMM yyyy")


            ' The grids are formatted before the first fill so that the fill only has to bind
            ' data.
            Call wp_FormatGrid_Employee()
            Call wp_FormatGrid_Team()

            Call wp_Fill()


            ' Rights and hiding run after the fill, so they act on controls that already hold
            ' data.
            Call wp_CheckViewRights()

            Call wp_HideControls()


            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Refreshes the whole dashboard: totals first, then the employee grid and pie, the team grid
    ''' and pie, the overview chart, the chosen quotation pie and the product pie; each step catches
    ''' its own errors, so one failing query does not stop the rest.
    ''' </summary>
    Public Sub wp_Fill()

        Try

            Call wp_Fill_Quotation()
            Call wp_Fill_DiscountAmount()
            Call wp_Fill_TaxAmount()

            Call wp_Fill_Grid_Employee()
            Call wp_Fill_Piechart_Employee()

            Call wp_Fill_Grid_Team()
            Call wp_Fill_Piechart_Teams()


            ' The overview label text picks which overview fill runs; text matching neither case
            ' leaves that chart unchanged.
            Select Case lblOverviewChart.Text
                Case "Monthly ..."
                    wp_Fill_Overview_Monthly()
                Case "Daily ..."
                    wp_Fill_Overview_Daily()
            End Select


            ' Each of the three quotation pie fills writes its own caption into
            ' lblPchartQuotation, so a refresh redraws whichever breakdown the user last chose;
            ' before any of them has run, the label may match none and the chart is left alone.
            Select Case lblPchartQuotation.Text

                Case "Quotation Type ..."
                    wp_Fill_Piechart_QuotType()
                Case "Brand ..."
                    wp_Fill_Piechart_Brand()
                Case "Customer ..."
                    wp_Fill_Piechart_Customer()
            End Select
            ' The product pie has its own chart and is always refilled, whatever breakdown is
            ' selected.
            wp_Fill_Piechart_Product()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub

    ''' <summary>
    ''' Runs two scalar queries for the month, a count of headers and a sum of net amount, and
    ''' writes them to the count and amount labels.
    ''' </summary>
    Private Sub wp_Fill_Quotation()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lngQuotebCount As Long
            Dim lngQuotebAmount As Long

            Dim dtpStartDate As Date
            Dim dtpEndDate As Date

            Dim lconbuild As New ClsConditionBuilder

            ' Month fills both dates through ByRef arguments; they bound the Between condition
            ' added to every query in this method.
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' The builder appends the date condition to this base, so the base carries no WHERE
            ' clause of its own.
            Dim strQuery As String = " SELECT COUNT(qhID) FROM QuotationHeader "
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            lngQuotebCount = clsDataStore.Access.GetSingleValue(strQuery)

            ' A new builder is needed for the second query, because the first one still holds its
            ' base query and its condition.
            lconbuild = New ClsConditionBuilder

            ' FieldIsNull with a fallback of 0 is used because SUM over no rows returns NULL; a
            ' month with no quotations thus yields 0.
            strQuery = "SELECT " & ClsFieldParser.FieldIsNull("SUM(qhNetAmount)", 0) & " FROM QuotationHeader "
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            lngQuotebAmount = clsDataStore.Access.GetSingleValue(strQuery)

            ' The count is shown unformatted, so zero shows as "0"; wp_Dash_Quotation depends on
            ' this when it tests the label against 0.
            lblQuotCount.Text = lngQuotebCount
            ' With only "#" placeholders, .NET custom formatting turns 0 into an empty string, so
            ' a month with no net amount leaves this label blank.
            lblQuotAmount.Text = Format(lngQuotebAmount, "##,##,##,###")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Sums the discount amount of every detail line whose header date lies in the current month
    ''' and shows it in lblDiscountAmount.
    ''' </summary>
    Private Sub wp_Fill_DiscountAmount()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim lngDiscountAmount As Long
            Dim dtpStartDate As Date
            Dim dtpEndDate As Date


            Dim lconbuild As New ClsConditionBuilder
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            ' The header is joined to the details because the date filter is on qhDate, which only
            ' the header table has.
            Dim strQuery As String = "select " & _
                                     " " & ClsFieldParser.FieldIsNull("Sum(QuotationDetails.qdDiscountAmount)", 0) & _
                                     "from ((QuotationDetails Left Join Product on Product.prodID=QuotationDetails.prodID)" & _
                                     " Left Join QuotationHeader on QuotationDetails.qhID=QuotationHeader.qhID) "
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            lngDiscountAmount = clsDataStore.Access.GetSingleValue(strQuery)


            ' A zero sum formats to an empty string here; wp_Dash_Discount treats that empty label
            ' as "no discount".
            lblDiscountAmount.Text = Format(lngDiscountAmount, "##,##,##,###")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sums the tax rows of quotations dated in the current month and shows the total in
    ''' lblTaxAmount, formatted the same way as the discount.
    ''' </summary>
    Private Sub wp_Fill_TaxAmount()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim lngTaxAmount As Long
            Dim dtpStartDate As Date
            Dim dtpEndDate As Date


            Dim lconbuild As New ClsConditionBuilder
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            Dim strQuery As String = "Select " & ClsFieldParser.FieldIsNull("Sum(QuotationTax.qtaxAmount)", 0) & _
                                      "from ((QuotationTax Left Join Tax ON QuotationTax.taxID=Tax.taxID)" & _
                                      "Left Join QuotationHeader on QuotationTax.qhID=QuotationHeader.qhID)"
            lconbuild.BaseQuery = strQuery
            ' The date column is qualified with the table name here, unlike in the other queries;
            ' the Tax table is also joined into this query.
            lconbuild.Add("QuotationHeader.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            lngTaxAmount = clsDataStore.Access.GetSingleValue(strQuery)

            ' As with the discount, a zero total displays as an empty label, which is what
            ' wp_Dash_Tax checks for.
            lblTaxAmount.Text = Format(lngTaxAmount, "##,##,##,###")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Refresh re-runs the full wp_Fill sequence with a wait cursor; the current pie selections are
    ''' kept because they live in the label texts.
    ''' </summary>
    Private Sub picRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnDashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDashExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' The quotation drill-down opens only for the Single edition; for any other edition the
    ''' double-click does nothing.
    ''' </summary>
    Private Sub lblQuotCount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblQuotCount.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case modLogin.lg_Edition
                Case clsUserGroupRightDetail.EditionType.Single
                    wp_Dash_Quotation()
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens a maximised MDI child grid that lists this month's quotation headers with their team
    ''' and creator; the caller sets and restores the cursor, so Exit Sub needs no cursor handling
    ''' here.
    ''' </summary>
    Private Sub wp_Dash_Quotation()
        Try
            Dim lconbuild As New ClsConditionBuilder
            Dim dtpStartDate As Date
            Dim dtpEndDate As Date

            ' The label text is converted to a number for the comparison, e.g. "0" equals 0 and
            ' stops with a message before any form opens.
            If lblQuotCount.Text = 0 Then
                MsgBox("No Quotations.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            ' LEFT JOINs keep quotations that have no matching employee or team; those columns are
            ' simply empty for them.
            Dim strQuery As String = "SELECT qh.qhno AS [Quotation No]," _
                                      & "qh.qhdate AS [Quotation Date], " _
                                      & "qh.qhName AS [Name]," _
                                      & "qh.qhgrossamount AS [Gross Amount]," _
                                      & "qh.qhtaxamount AS [Tax Amount], " _
                                      & "qh.qhnetamount AS [Net Amount], " _
                                      & "T1.tName AS [Team], " _
                                      & "Employee.empName AS [Created By] " _
                                      & " FROM (QuotationHeader AS qh LEFT JOIN Employee ON qh.empID = Employee.empID) LEFT JOIN Team AS T1 ON qh.tID = T1.tID "
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery




            ' The new form replaces the reference held in ObjectForm.go_frmZoomDetails, so that
            ' shared field always points to the most recently opened detail view.
            ObjectForm.go_frmZoomDetails = New frmZoomDetails
            ObjectForm.go_frmZoomDetails.pTitle = "Quotation"
            ObjectForm.go_frmZoomDetails.pQuery = strQuery
            ObjectForm.go_frmZoomDetails.pCanExportToExcel = wb_CanExportToExcel
            ObjectForm.go_frmZoomDetails.Focus()
            ' Setting MdiParent before Show makes the detail form open inside the main window, not
            ' as a separate top-level window.
            ObjectForm.go_frmZoomDetails.MdiParent = BasCommon.ow_Main
            ObjectForm.go_frmZoomDetails.WindowState = FormWindowState.Maximized
            ObjectForm.go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Opens a detail grid of discounted quotation lines for the current month, built the same way
    ''' as the quotation drill-down.
    ''' </summary>
    Private Sub wp_Dash_Discount()

        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lconbuild As New ClsConditionBuilder
            ' An empty label means the discount total formatted to nothing, i.e. it was zero.
            If lblDiscountAmount.Text = "" Then
                MsgBox("No Discount.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Exit Try, not Exit Sub, so execution still reaches the cursor reset after End
                ' Try.
                Exit Try
            End If
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            Dim strQuery As String = "select QuotationHeader.qhNo As [Quotation No.]," & _
                                      "QuotationHeader.qhDate As [Date], " & _
                                      "QuotationHeader.qhName AS [Name], " & _
                                      "Product.prodName AS [Product Name]," & _
                                      "QuotationDetails.qdQty AS [Quantity]," & _
                                      "QuotationDetails.qdRate AS [Rate], " & _
                                      "QuotationDetails.qdDiscountPercentage AS [Discount %], " & _
                                      "QuotationDetails.qdDiscountAmount AS [Discount]," & _
                                      "QuotationDetails.qdAmount As [Total] from ((QuotationDetails Left Join Product on Product.prodID=QuotationDetails.prodID) Left Join QuotationHeader on QuotationDetails.qhID=QuotationHeader.qhID) "
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            ' The second condition keeps only lines whose discount is above 0; the second value is
            ' Nothing because GreaterThan needs only one bound.
            lconbuild.Add("QuotationDetails.qdDiscountAmount", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

            strQuery = lconbuild.GetQuery

            ObjectForm.go_frmZoomDetails = New frmZoomDetails
            ObjectForm.go_frmZoomDetails.pTitle = "Quotation Discount"
            ObjectForm.go_frmZoomDetails.pQuery = strQuery
            ObjectForm.go_frmZoomDetails.pCanExportToExcel = wb_CanExportToExcel
            ObjectForm.go_frmZoomDetails.Focus()
            ObjectForm.go_frmZoomDetails.MdiParent = BasCommon.ow_Main
            ObjectForm.go_frmZoomDetails.WindowState = FormWindowState.Maximized
            ObjectForm.go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Opens a detail grid of this month's tax rows with their tax type, after checking that the
    ''' tax total label is not empty.
    ''' </summary>
    Private Sub wp_Dash_Tax()

        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lconbuild As New ClsConditionBuilder
            ' As in wp_Dash_Discount, Exit Try below lets the cursor reset still run.
            If lblTaxAmount.Text = "" Then
                MsgBox("No Tax.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            Dim strQuery As String = "select QuotationHeader.qhNo As [Quotation No.]," & _
                                      "QuotationHeader.qhDate As [Date], " & _
                                      "QuotationHeader.qhName AS [Name]," & _
                                      " QuotationTax.qtaxTaxableItem As [Taxable Item]," & _
                                      "QuotationTax.qtaxTaxableAmount AS [Taxable Amount], " & _
                                      "Tax.taxName As [Tax Type]," & _
                                      "QuotationTax.qtaxPercentage AS [Tax %], " & _
                                      "QuotationTax.qtaxAmount AS [Tax Amount]" & _
                                      "from ((QuotationTax Left Join Tax ON QuotationTax.taxID=Tax.taxID)" & _
                                      "Left Join QuotationHeader on QuotationTax.qhID=QuotationHeader.qhID)"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhdate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            ObjectForm.go_frmZoomDetails = New frmZoomDetails
            ObjectForm.go_frmZoomDetails.pTitle = "Quotation Tax"
            ObjectForm.go_frmZoomDetails.pQuery = strQuery
            ObjectForm.go_frmZoomDetails.pCanExportToExcel = wb_CanExportToExcel
            ObjectForm.go_frmZoomDetails.Focus()
            ObjectForm.go_frmZoomDetails.MdiParent = BasCommon.ow_Main
            ObjectForm.go_frmZoomDetails.WindowState = FormWindowState.Maximized
            ObjectForm.go_frmZoomDetails.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the shared quotation pie with a count of quotations per quotation type for the month.
    ''' </summary>
    Private Sub wp_Fill_Piechart_QuotType()
        Me.Cursor = Cursors.WaitCursor
        Dim lconbuild As New ClsConditionBuilder
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Try
            ' Writing the caption records this breakdown as the current one, which the next
            ' wp_Fill reads back to redraw it.
            lblPchartQuotation.Text = "Quotation Type ..."
            ws_PieChartTitle_Quotation = "Quotation Type"
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' Every row carries the constant 0.01 in the % column; nothing in this method computes
            ' a percentage.
            Dim strQuery As String = " SELECT usrChild.usrcName AS [Quotation Type]," & _
                                      "Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] FROM QuotationHeader LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            ' GROUP BY is appended after GetQuery because it must follow the WHERE clause that the
            ' builder produces.
            strQuery = strQuery & " GROUP BY usrChild.usrcName"
            Dim dtb As DataTable = clsDataStore.Access.FillStatement(strQuery)

            ' A LEFT JOIN without a match produces a group with a NULL name. Every row is
            ' checked and relabelled "-NONE-", and the change is made in the in-memory table only.
            If dtb.Rows.Count > 0 Then
                gp_LabelNullGroup(dtb, "Quotation Type", "-NONE-")
            End If
            ucPieChartQuotation.DataSource = dtb

            dtb = Nothing
            lconbuild = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fills the product pie with the total quantity per product for the month; the cursor set here
    ''' is not reset inside this method.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Product()
        Me.Cursor = Cursors.WaitCursor
        Dim lconbuild As New ClsConditionBuilder
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Try
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' Starting from the header makes a quotation without detail lines fall into the group
            ' whose product name is null, with a null quantity sum.
            Dim strQuery As String = "select Product.prodName as [Product] , " _
                                      & "SUM(QuotationDetails.qdQty) AS [Count],0.01 AS [%] FROM " _
                                        & "((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)" _
                                        & "Left Join Product on QuotationDetails.prodID= Product.prodID)"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            strQuery = strQuery & " GROUP BY Product.prodName"
            Dim dtb As DataTable = clsDataStore.Access.FillStatement(strQuery)

            If dtb.Rows.Count > 0 Then
                gp_LabelNullGroup(dtb, "Product", "-NONE-")
            End If
            ucPieChartProducts.DataSource = dtb

            dtb = Nothing
            lconbuild = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the shared quotation pie with a count of detail lines per brand, so a quotation with
    ''' three lines of one brand adds 3 to that brand.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Brand()
        Me.Cursor = Cursors.WaitCursor
        Dim lconbuild As New ClsConditionBuilder
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Try
            lblPchartQuotation.Text = "Brand ..."
            ws_PieChartTitle_Quotation = "Brand"
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' Count(qdID) skips nulls, so a header with no detail lines adds 0 to the null-name
            ' group rather than 1.
            Dim strQuery As String = "select Brand.bndName as [Brand] , Count(QuotationDetails.qdID) AS [Count],0.01 AS [%] FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Brand on QuotationDetails.bndID= Brand.bndID)"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            strQuery = strQuery & " GROUP BY Brand.bndName"
            Dim dtb As DataTable = clsDataStore.Access.FillStatement(strQuery)

            If dtb.Rows.Count > 0 Then
                gp_LabelNullGroup(dtb, "Brand", "-NONE-")
            End If
            ' Binds to the same chart as the quotation type and customer breakdowns; the last of
            ' these fills decides what the chart shows.
            ucPieChartQuotation.DataSource = dtb

            dtb = Nothing
            lconbuild = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Fills the shared quotation pie with a count of quotation headers per customer for the month.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Customer()
        Me.Cursor = Cursors.WaitCursor
        Dim lconbuild As New ClsConditionBuilder
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Try
            lblPchartQuotation.Text = "Customer ..."
            ws_PieChartTitle_Quotation = "Customer"
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' Headers with no matching customer form one group under a null name, which the
            ' relabelling below renames.
            Dim strQuery As String = "select Customer.cusName as [Customer] , Count(QuotationHeader.qhID) AS [Count],0.01 AS [%] FROM QuotationHeader LEFT JOIN Customer on QuotationHeader.cusID= Customer.cusID"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            strQuery = strQuery & " GROUP BY Customer.cusName"
            Dim dtb As DataTable = clsDataStore.Access.FillStatement(strQuery)

            If dtb.Rows.Count > 0 Then
                gp_LabelNullGroup(dtb, "Customer", "-NONE-")
            End If
            ucPieChartQuotation.DataSource = dtb

            dtb = Nothing
            lconbuild = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fills the employee grid with each active employee's quotation count and net value for the
    ''' month, highest value first.
    ''' </summary>
    Private Sub wp_Fill_Grid_Employee()
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date
        Dim lconbuild As New ClsConditionBuilder

        Me.Cursor = Cursors.WaitCursor
        Try

            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)
            ' The base ends in "AND " because the date condition from the builder is concatenated
            ' straight after it.
            Dim strQuery As String = _
                "SELECT Employee.empName AS [Employee], Count(qh.qhID) As [Count], Sum(qh.qhNetAmount) as [Value] FROM " _
                & "Employee LEFT JOIN QuotationHeader qh ON Employee.empID=qh.empID " _
                & " WHERE Employee.empIsActive =" & ClsValueParser.BooleanValue(True) & " AND "

            ' An empty base makes the builder's output serve only as the date condition that
            ' follows the AND.
            lconbuild.BaseQuery = ""
            lconbuild.Add("qh.qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)

            ' The date test applies to the joined quotation's date, so an employee whose
            ' quotations all fall outside the month (or who has none) gets no row in the result.
            strQuery = strQuery & lconbuild.GetQuery & "GROUP BY Employee.empName " _
                                & "ORDER BY Sum(qh.qhNetAmount) DESC"
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(strQuery)

            ' Widths and fonts are set after binding, because the grid's columns come from the
            ' bound table and are addressed by position: 0 is Employee, 1 Count, 2 Value.
            grdEmployee.DisplayLayout.Bands(0).Columns(0).Width = 270

            grdEmployee.DisplayLayout.Bands(0).Columns(0).CellAppearance.FontData.SizeInPoints = 10
            grdEmployee.DisplayLayout.Bands(0).Columns(1).CellAppearance.FontData.SizeInPoints = 10
            grdEmployee.DisplayLayout.Bands(0).Columns(2).CellAppearance.FontData.SizeInPoints = 10


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the employee pie with a quotation count per employee for the month, starting from the
    ''' header so that unassigned quotations are counted too.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Employee()
        Me.Cursor = Cursors.WaitCursor
        Dim lconbuild As New ClsConditionBuilder
        Dim dtpStartDate As Date
        Dim dtpEndDate As Date

        Try
            lblPchartEmployee.Text = "Employee"
            Call clsApp.DatePeriod.Current.Month(dtpStartDate, dtpEndDate)

            ' Unlike the grid, this query has no active-employee filter, so quotations by inactive
            ' employees still appear in the pie.
            Dim strQuery As String = "select Employee.empName as [Employee], Count(QuotationHeader.qhID) as [Quotations],0.01 AS [%] from QuotationHeader Left Join Employee on QuotationHeader.empID=Employee.empID"
            lconbuild.BaseQuery = strQuery
            lconbuild.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpStartDate, dtpEndDate, True)
            strQuery = lconbuild.GetQuery

            strQuery = strQuery & " GROUP BY Employee.empName"
            Dim dtb As DataTable = clsDataStore.Access.FillStatement(strQuery)

            If dtb.Rows.Count > 0 Then
                gp_LabelNullGroup(dtb, "Employee", "-NONE-")
            End If
            ' The chart is bound only after the null group has been relabelled, so the slice shows
            ' "-NONE-" and not an empty name.
            ucPieChartEmployee.DataSource = dtb

            dtb = Nothing
            lconbuild = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
