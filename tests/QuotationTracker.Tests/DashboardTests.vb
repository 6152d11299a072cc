' The dashboards (frmDash_*), their drill-down grid (frmZoomDetails) and chart zoom (frmMISZoom).
' Rows are typed into the database as the lead and quotation screens write them; the organisation figures are
' read before and after (other tests share the database), the team figures on a team of the test's own.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' OpenByMenu and CloseAll share si_Edition, so every test that opens a dashboard calls CloseAll,
''' directly or through CloseTeam, in its Finally to give the edition back.
''' </summary>
Public Class DashboardTests

    ''' <summary>
    ''' Short wrapper for the many query parameters below.
    ''' </summary>
    Private Shared Function P(ByVal ps_Name As String, ByVal po_Value As Object) As SqlParameter
        Return New SqlParameter(ps_Name, po_Value)
    End Function

    ''' <summary>A quotation of today for the admin: 4 x product "Prod tag" at 250, discount 50, tax 95, net 1045.</summary>
    Private Shared Function AddQuotation(ByVal ps_Tag As String, Optional ByVal pl_TeamID As Long = 0) As Long
        Dim ll_Prod = clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, ProdIsActive) VALUES (@n, 1)", {P("@n", "Prod " & ps_Tag)})
        Dim ll_Tax = clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, TaxIsActive, TaxPercentage) VALUES (@n, 1, 10)", {P("@n", "Tax " & ps_Tag)})
        Dim ll_qhID = clsDataStore.Access.InsertStatement("INSERT INTO QuotationHeader (qhName, empID, tID, qhDate, qhgrossamount, qhtaxamount, qhNetAmount, qhNo) VALUES (@n, 1, @t, @d, 950, 95, 1045, 1)",
                                                          {P("@n", "Quot " & ps_Tag), P("@t", pl_TeamID), P("@d", Today)})
        clsDataStore.Access.InsertStatement("INSERT INTO QuotationDetails (qhID, prodID, qdQty, qdRate, qdDiscountAmount, qdAmount) VALUES (@q, @p, 4, 250, 50, 950)", {P("@q", ll_qhID), P("@p", ll_Prod)})
        clsDataStore.Access.InsertStatement("INSERT INTO QuotationTax (qhID, taxID, qtaxAmount, qtaxPercentage, qtaxTaxableAmount) VALUES (@q, @t, 95, 10, 950)", {P("@q", ll_qhID), P("@t", ll_Tax)})
        Return ll_qhID
    End Function

    ''' <summary>A lead of today for the admin, won today with 700 booked.</summary>
    Private Shared Sub AddWonLead(ByVal ps_Tag As String)
        ' enqDate and enqStatusDate are both today, so the lead falls in this month's figures. The
        ' won amount rises by the booked 700.
        clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount, enqStatus_syscID, enqStatusDate, enqBookedAmount) VALUES (@n, 1, @d, 1000, 1, @d, 700)",
                                            {P("@n", "Lead " & ps_Tag), P("@d", Today)})
    End Sub

    Private Shared Function Tag() As String
        ' Eight hex characters of a GUID, enough to keep names unique between runs.
        Return Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Opens a dashboard through the main menu for an edition; returns the form the menu opened.</summary>
    Private Shared Function OpenByMenu(ByVal ps_Key As String, ByVal pi_Edition As Integer) As Form
        Session.Login()
        ' The edition before the switch is kept in si_Edition for CloseAll to restore.
        si_Edition = modLogin.lg_Edition
        modLogin.lg_Edition = pi_Edition
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
        ' A snapshot of the MDI children taken before the click; the form returned is the first
        ' child that is not in it.
        Dim lo_Before As New HashSet(Of Form)(BasCommon.ow_Main.MdiChildren)
        ' The menu handler is called with a ToolClickEventArgs for the tool keyed ps_Key, as a
        ' click would call it. Any message box fails the test.
        Dim lo_Msgs = Ui.Run(Sub() Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New ToolClickEventArgs(lo_Menu.Tools(ps_Key))), DialogResult.OK)
        Assert.Empty(lo_Msgs)
        Return BasCommon.ow_Main.MdiChildren.First(Function(f) Not lo_Before.Contains(f))
    End Function

    ''' <summary>
    ''' Holds the edition between OpenByMenu and CloseAll. A second OpenByMenu before CloseAll
    ''' replaces it.
    ''' </summary>
    Private Shared si_Edition As Integer

    ''' <summary>Closes the dashboard and the windows it opened; puts the edition back.</summary>
    Private Shared Sub CloseAll()
        For Each lo_Child In BasCommon.ow_Main.MdiChildren
            ' Each child is closed through Ui.Run so a prompt on closing is answered instead of
            ' blocking.
            Ui.Run(Sub() lo_Child.Close(), DialogResult.OK)
        Next
        modLogin.lg_Edition = si_Edition
    End Sub

    ''' <summary>A figure as the dashboard shows it ("1,045"; empty for 0).</summary>
    Private Shared Function Figure(ByVal po_Form As Form, ByVal ps_Label As String) As Decimal
        ' Worked example: "1,045" becomes "1045" and then 1045, and an empty label reads as 0.
        Dim ls_Text = DirectCast(Member(po_Form, ps_Label), Label).Text.Replace(",", "")
        Return If(ls_Text = "", 0D, CDec(ls_Text))
    End Function

    Private Shared Function Chart(ByVal po_Form As Form, ByVal ps_Name As String) As DataTable
        Return DirectCast(DirectCast(Member(po_Form, ps_Name), UltraChart).DataSource, DataTable)
    End Function

    Private Shared Function HasRow(ByVal po_Table As DataTable, ByVal ps_Label As String, ByVal pd_Value As Decimal) As Boolean
        ' Column 0 holds the label and column 1 the value. A Nothing table gives False.
        Return po_Table IsNot Nothing AndAlso po_Table.Rows.Cast(Of DataRow)().Any(Function(r) Convert.ToString(r(0)) = ps_Label AndAlso CDec(r(1)) = pd_Value)
    End Function

    ''' <summary>Double-clicks a figure; returns the drill-down grid's rows.</summary>
    Private Shared Function DrillDown(ByVal po_Form As Form, ByVal ps_Handler As String) As DataTable
        ' go_frmZoomDetails is cleared first, so the grid read afterwards comes from the window
        ' this drill-down opened. lblQuotCount is passed as sender whatever the handler.
        ObjectForm.go_frmZoomDetails = Nothing
        Assert.Empty(Ui.Run(Sub() Invoke(po_Form, ps_Handler, Member(po_Form, "lblQuotCount"), EventArgs.Empty), DialogResult.OK))
        Return DirectCast(DirectCast(Member(ObjectForm.go_frmZoomDetails, "ultragrdZoomDetails"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource, DataTable)
    End Function

    ''' <summary>Clicks a chart menu's Zoom item; returns the table the zoom window's chart shows.</summary>
    Private Shared Function Zoom(ByVal po_Form As Form, ByVal ps_Item As String) As DataTable
        Dim lo_Shown As DataTable = Nothing
        ' The callback copies the chart table of any frmMISZoom and closes every dialog so Ui.Run
        ' can return. Nothing is returned if no zoom window appeared.
        Ui.Run(Sub() DirectCast(Member(po_Form, ps_Item), ToolStripMenuItem).PerformClick(), DialogResult.OK,
               Sub(dlg)
                   If TypeOf dlg Is frmMISZoom Then lo_Shown = DirectCast(DirectCast(Member(dlg, "ucMIS"), UltraChart).DataSource, DataTable)
                   dlg.Close()
               End Sub)
        Return lo_Shown
    End Function

    <Fact>
    Public Sub OrgDashboard_ShowsTheMonthsQuotations_DrillsDown_AndZooms()
        Dim lo_Form = OpenByMenu("mnuOrgReportDashboard", 5)
        Try
            Assert.IsType(Of frmDash_Org)(lo_Form)
            Dim ld_Count = Figure(lo_Form, "lblQuotCount"), ld_Amount = Figure(lo_Form, "lblQuotAmount")
            Dim ld_Discount = Figure(lo_Form, "lblDiscountAmount"), ld_Tax = Figure(lo_Form, "lblTaxAmount")
            Dim ls_Tag = Tag()
            AddQuotation(ls_Tag)
            ' Refresh is invoked by name, as the refresh picture's click would run it.
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Count + 1, Figure(lo_Form, "lblQuotCount"))
            Assert.Equal(ld_Amount + 1045, Figure(lo_Form, "lblQuotAmount"))
            Assert.Equal(ld_Discount + 50, Figure(lo_Form, "lblDiscountAmount"))
            Assert.Equal(ld_Tax + 95, Figure(lo_Form, "lblTaxAmount"))
            Assert.True(HasRow(Chart(lo_Form, "ucPieChartProducts"), "Prod " & ls_Tag, 4))
            ' the quotation list behind the count, and the quotation-type pie enlarged
            Dim lo_Rows = DrillDown(lo_Form, "lblQuotCount_DoubleClick")
            Assert.Contains(lo_Rows.Rows.Cast(Of DataRow)(), Function(r) CStr(r("Name")) = "Quot " & ls_Tag AndAlso CDec(r("Net Amount")) = 1045)
            ' Assert.Same shows that the zoom window is given the pie chart's own DataTable
            ' instance.
            Assert.Same(Chart(lo_Form, "ucPieChartQuotation"), Zoom(lo_Form, "tsmiZoom"))
            ' the overview by day of this month
            Ui.Run(Sub() DirectCast(Member(lo_Form, "tsmiDaily"), ToolStripMenuItem).PerformClick(), DialogResult.OK)
            Dim lo_Daily = Chart(lo_Form, "chtOverview")
            ' Daily rows start with day 1 in row 0, so today's row is Today.Day - 1. The check is
            ' >= because other quotations of today may add to it.
            Assert.True(CDec(lo_Daily.Rows(Today.Day - 1)(1)) >= 1045)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OrgProDashboard_ShowsTheMonthsQuotations_AndZoomsTheProducts()
        Dim lo_Form = OpenByMenu("mnuOrgReportDashboard", 4)
        Try
            Assert.IsType(Of frmDash_Org_Pro)(lo_Form)
            Dim ld_Count = Figure(lo_Form, "lblQuotCount")
            Dim ls_Tag = Tag()
            AddQuotation(ls_Tag)
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Count + 1, Figure(lo_Form, "lblQuotCount"))
            Dim lo_Zoomed = Zoom(lo_Form, "tsmiLeadZoom")
            Assert.True(HasRow(lo_Zoomed, "Prod " & ls_Tag, 4))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OrgProDashboard_ClosureRegroupsTheLeadChart_AndLeavesTheCustomers()
        Dim lo_Form = OpenByMenu("mnuOrgReportDashboard", 4)
        Try
            AddWonLead(Tag())
            Dim lo_Customers = Chart(lo_Form, "ucPcCustomers")
            Ui.Run(Sub() DirectCast(Member(lo_Form, "tsmiClosure"), ToolStripMenuItem).PerformClick(), DialogResult.OK)
            Assert.Contains(Chart(lo_Form, "ucPieChartProducts").Rows.Cast(Of DataRow)(), Function(r) CStr(r("Status")) = "Won")
            Assert.Same(lo_Customers, Chart(lo_Form, "ucPcCustomers"))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OrgStdDashboard_ShowsTheMonthsQuotationsAndProducts()
        Dim lo_Form = OpenByMenu("mnuOrgReportDashboard", 3)
        Try
            Assert.IsType(Of frmDash_Org_Std)(lo_Form)
            Dim ld_Count = Figure(lo_Form, "lblQuotCount"), ld_Amount = Figure(lo_Form, "lblQuotAmount")
            Dim lo_Before = Chart(lo_Form, "chtRevenue")
            ' Row 12 of the 13 is the current month. With no chart table yet, the starting value
            ' is 0.
            Dim ld_Month As Decimal = If(lo_Before Is Nothing, 0D, CDec(lo_Before.Rows(12)("Amount")))
            Dim ls_Tag = Tag()
            AddQuotation(ls_Tag)
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Count + 1, Figure(lo_Form, "lblQuotCount"))
            Assert.Equal(ld_Amount + 1045, Figure(lo_Form, "lblQuotAmount"))
            Assert.True(HasRow(Chart(lo_Form, "ucPieChartFollowUp"), "Prod " & ls_Tag, 4))
            ' the overview: thirteen months, the last one this month's quotation total
            Dim lo_Overview = Chart(lo_Form, "chtRevenue")
            Assert.Equal(13, lo_Overview.Rows.Count)
            Assert.Equal(ld_Month + 1045, CDec(lo_Overview.Rows(12)("Amount")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Theory>
    <InlineData(2)>
    <InlineData(1)>
    Public Sub OrgBasAndLiteDashboards_ShowTheMonthsWonLeadsAndRevenue(ByVal pi_Edition As Integer)
        Dim lo_Form = OpenByMenu("mnuOrgReportDashboard", pi_Edition)
        Try
            Assert.IsType(If(pi_Edition = 2, GetType(frmDash_Org_Bas), GetType(frmDash_Org_Lite)), lo_Form)
            Dim ld_Won = Figure(lo_Form, "lblWonLeads"), ld_Booked = Figure(lo_Form, "lblWonAmount")
            Dim lo_Before = Chart(lo_Form, "chtRevenue")
            Dim ld_Month As Decimal = If(lo_Before Is Nothing, 0D, CDec(lo_Before.Rows(12)("Revenue")))
            AddWonLead(Tag())
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Won + 1, Figure(lo_Form, "lblWonLeads"))
            Assert.Equal(ld_Booked + 700, Figure(lo_Form, "lblWonAmount"))
            Assert.True(HasRow(Chart(lo_Form, "ucPcClosure"), "Won", ld_Won + 1))
            Assert.Equal(ld_Month + 700, CDec(Chart(lo_Form, "chtRevenue").Rows(12)("Revenue")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub MyDashboard_ShowsMyMonth_DrillsIntoWonLeads_AndZooms()
        Dim lo_Form = OpenByMenu("mnuMyDashboard", 5)
        Try
            Assert.IsType(Of frmDash_My)(lo_Form)
            Dim ld_Count = Figure(lo_Form, "lblQuotCount"), ld_Won = Figure(lo_Form, "lblWonLeads")
            Dim ls_Tag = Tag()
            AddQuotation(ls_Tag)
            AddWonLead(ls_Tag)
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Count + 1, Figure(lo_Form, "lblQuotCount"))
            Assert.Equal(ld_Won + 1, Figure(lo_Form, "lblWonLeads"))
            Assert.True(HasRow(Chart(lo_Form, "ucPieChartProducts"), "Prod " & ls_Tag, 4))
            Dim lo_Rows = DrillDown(lo_Form, "lblWonLeads_DoubleClick")
            Assert.Contains(lo_Rows.Rows.Cast(Of DataRow)(), Function(r) CStr(r("Name")) = "Lead " & ls_Tag)
            Assert.Same(Chart(lo_Form, "ucPieChartQuotations"), Zoom(lo_Form, "tsmiQuotZoom"))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub MyDashboard_ContactedFollowUpsDiscountAndTax_EachGateTheirOwnDrillDown()
        Dim lo_Form = OpenByMenu("mnuMyDashboard", 5)
        ' ObjectForm.gl_EmpID is shared state, so it is kept here and put back in Finally.
        Dim ll_Admin = ObjectForm.gl_EmpID
        Try
            ' an employee of the test's own: a lead contacted today and a quotation with tax 95 and no discount
            Dim ls_Tag = Tag()
            ' A new employee has no other data, so the figures are exact rather than differences:
            ' tax 95, discount 0 and one contacted lead. The product and tax IDs are 0.
            Dim ll_Emp = clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive, empAssignLeads, profID) VALUES (@n, 1, 1, 1)", {P("@n", "Emp " & ls_Tag)})
            Dim ll_enqID = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, tID, enqDate, enqStatus_syscID) VALUES (@n, @e, 0, @d, 0)", {P("@n", "Lead " & ls_Tag), P("@e", ll_Emp), P("@d", Today)})
            clsDataStore.Access.InsertStatement("INSERT INTO Followup (enqID, empID, fupDate, fupTime, fupRemarks, fupNextDate, fupNextTime) VALUES (@q, @e, @d, '10:30 AM', 'called', @d, '11:00 AM')", {P("@q", ll_enqID), P("@e", ll_Emp), P("@d", Today)})
            Dim ll_qhID = clsDataStore.Access.InsertStatement("INSERT INTO QuotationHeader (qhName, empID, tID, qhDate, qhgrossamount, qhtaxamount, qhNetAmount, qhNo) VALUES (@n, @e, 0, @d, 1000, 95, 1095, 1)", {P("@n", "Quot " & ls_Tag), P("@e", ll_Emp), P("@d", Today)})
            clsDataStore.Access.InsertStatement("INSERT INTO QuotationDetails (qhID, prodID, qdQty, qdRate, qdDiscountAmount, qdAmount) VALUES (@q, 0, 4, 250, 0, 1000)", {P("@q", ll_qhID)})
            clsDataStore.Access.InsertStatement("INSERT INTO QuotationTax (qhID, taxID, qtaxAmount, qtaxPercentage, qtaxTaxableAmount) VALUES (@q, 0, 95, 10, 950)", {P("@q", ll_qhID)})
            ' Switching gl_EmpID makes the refresh show this employee's figures.
            ObjectForm.gl_EmpID = ll_Emp
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(0D, Figure(lo_Form, "lblDiscountAmount"))
            Assert.Equal(95D, Figure(lo_Form, "lblTaxAmount"))
            Assert.Equal("Lead " & ls_Tag, CStr(DrillDown(lo_Form, "lblContactLeads_DoubleClick").Rows.Cast(Of DataRow)().Single()("Name")))
            Assert.Equal(95D, CDec(DrillDown(lo_Form, "lblTaxAmount_Click").Rows.Cast(Of DataRow)().Single()("Tax Amount")))
            ' the quotation now discounted: the discount figure shows it and the follow-ups still open on their own count
            clsDataStore.Access.UpdateStatement("UPDATE QuotationDetails SET qdDiscountAmount = 50 WHERE qhID = @q", {P("@q", ll_qhID)})
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(50D, Figure(lo_Form, "lblDiscountAmount"))
            ' After the discount change, the contacted-leads drill-down must still return the
            ' single lead.
            Assert.Equal("Lead " & ls_Tag, CStr(DrillDown(lo_Form, "lblContactLeads_DoubleClick").Rows.Cast(Of DataRow)().Single()("Name")))
        Finally
            ObjectForm.gl_EmpID = ll_Admin
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub MyProDashboard_ShowsMyQuotations_AndZoomsTheProducts()
        Dim lo_Form = OpenByMenu("mnuMyDashboard", 4)
        Try
            Assert.IsType(Of frmDash_My_Pro)(lo_Form)
            Dim ld_Count = Figure(lo_Form, "lblQuotCount")
            Dim ls_Tag = Tag()
            AddQuotation(ls_Tag)
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(ld_Count + 1, Figure(lo_Form, "lblQuotCount"))
            Assert.True(HasRow(Zoom(lo_Form, "tsmiLeadZoom"), "Prod " & ls_Tag, 4))
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Opens the team dashboard on a new team the admin leads, named to sort first (the dashboard opens on the
    ''' first of the user's teams); CloseTeam makes the team inactive again.</summary>
    Private Shared Function OpenTeamDashboard(ByVal ps_Tag As String, ByRef pl_tID As Long) As Form
        ' pl_tID is ByRef and is set before the dashboard opens, so the caller's Finally can
        ' deactivate the team even when opening fails.
        Session.Login()
        pl_tID = clsDataStore.Access.InsertStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (@n, 1, 1)", {P("@n", "!Dash " & ps_Tag)})
        Dim lo_Form = OpenByMenu("mnuTeamDashboard", 5)
        Assert.IsType(Of frmDash_Team)(lo_Form)
        Assert.Equal("Team : !Dash " & ps_Tag, DirectCast(Member(lo_Form, "lblTitleTeam"), Label).Text)
        Return lo_Form
    End Function

    Private Shared Sub CloseTeam(ByVal po_Form As Form, ByVal pl_tID As Long)
        clsDataStore.Access.UpdateStatement("UPDATE Team SET tIsActive = 0 WHERE tID = @t", {P("@t", pl_tID)})
        ' CloseAll runs only when a form was opened. The team row itself stays, inactive.
        If po_Form IsNot Nothing Then CloseAll()
    End Sub

    <Fact>
    Public Sub TeamDashboard_ShowsTheTeamsQuotations_DrillsIntoDiscounts_AndZooms()
        Dim ls_Tag = Tag(), ll_tID As Long, lo_Form As Form = Nothing
        Try
            lo_Form = OpenTeamDashboard(ls_Tag, ll_tID)
            Assert.Equal(0D, Figure(lo_Form, "lblQuotCount"))
            AddQuotation(ls_Tag, ll_tID)
            Ui.Run(Sub() Invoke(lo_Form, "picRefresh_Click", Nothing, EventArgs.Empty), DialogResult.OK)
            Assert.Equal(1D, Figure(lo_Form, "lblQuotCount"))
            Assert.Equal(50D, Figure(lo_Form, "lblDiscountAmount"))
            Assert.Equal(95D, Figure(lo_Form, "lblTaxAmount"))
            Dim lo_Grid = DirectCast(DirectCast(Member(lo_Form, "grdTopPerformer"), Infragistics.Win.UltraWinGrid.UltraGrid).DataSource, DataTable)
            Assert.Equal(1045D, CDec(lo_Grid.Rows.Cast(Of DataRow)().Single()(1)))
            Dim lo_Rows = DrillDown(lo_Form, "lblDiscountAmount_DoubleClick")
            Assert.Equal("Prod " & ls_Tag, CStr(lo_Rows.Rows.Cast(Of DataRow)().Single()("Product Name")))
            Assert.Same(Chart(lo_Form, "ucPieChartQuotation"), Zoom(lo_Form, "tsmiZoom"))
        Finally
            CloseTeam(lo_Form, ll_tID)
        End Try
    End Sub

    <Fact>
    Public Sub TeamDashboard_CustomerChart_LeavesOutOtherTeamsQuotations()
        Dim ls_Tag = Tag(), ll_tID As Long, lo_Form As Form = Nothing
        Try
            lo_Form = OpenTeamDashboard(ls_Tag, ll_tID)
            ' The quotation belongs to a second, inactive team created inline, so this team's
            ' customer chart must stay empty.
            AddQuotation(ls_Tag, clsDataStore.Access.InsertStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (@n, 1, 0)", {P("@n", "Other " & ls_Tag)}))
            Ui.Run(Sub() DirectCast(Member(lo_Form, "tsmiCustomer"), ToolStripMenuItem).PerformClick(), DialogResult.OK)
            Assert.Empty(Chart(lo_Form, "ucPieChartQuotation").Rows)
        Finally
            CloseTeam(lo_Form, ll_tID)
        End Try
    End Sub

    <Fact>
    Public Sub TeamDashboard_WithNoData_ShowsNoDataAndRefusesTheDrillDown()
        Dim ll_tID As Long, lo_Form As Form = Nothing
        Try
            lo_Form = OpenTeamDashboard(Tag(), ll_tID)
            Dim lo_Chart = DirectCast(Member(lo_Form, "ucPieChartQuotation"), UltraChart)
            lo_Chart.DataBind()
            Assert.Equal("No Data.", CStr(Member(Member(lo_Chart, "wo_Invalid"), "Text")))
            Assert.Equal({"QuotationTracker|No Quotations."}, Ui.Run(Sub() Invoke(lo_Form, "lblQuotLeads_DoubleClick", Nothing, EventArgs.Empty), DialogResult.OK))
        Finally
            CloseTeam(lo_Form, ll_tID)
        End Try
    End Sub

    <Fact>
    Public Sub MIS_FromDateAlone_CountsTheQuotationsOfTheFromDay()
        ' A quotation of today is added first so that the count is not zero.
        AddQuotation(Tag())
        Dim lo_Form = ReportsHelpers.OpenByMenu("mnuOrgMIS", "objfrmMyMIS_Org")
        Try
            ' From checked at noon today, To unchecked: today's quotations (dated without a time) are counted
            Dim lo_From = RpCtl(Of DateTimePicker)(lo_Form, "dtpFromDate"), lo_To = RpCtl(Of DateTimePicker)(lo_Form, "dtpToDate")
            Ui.Run(Sub()
                       lo_From.Checked = True
                       lo_From.Value = Today.AddHours(12)
                       lo_To.Checked = False
                   End Sub)
            Dim lo_Tree = RpCtl(Of TreeView)(lo_Form, "tvMIS")
            ' Selecting the node keyed "1001" runs the report, which must show no message box.
            Assert.Empty(Ui.Run(Sub() lo_Tree.SelectedNode = lo_Tree.Nodes.Find("1001", True).First(), DialogResult.OK))
            ' The expected count takes qhDate from today's midnight, so quotations dated today
            ' count even though From is set to noon.
            Dim ll_Quotes = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM QuotationHeader WHERE qhDate >= @f", {P("@f", Today)}))
            Assert.Equal(CStr(ll_Quotes), RpCtl(Of TextBox)(lo_Form, "txtCount").Text)
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub DrillDownGrid_ExportsToAnExcelFile()
        Session.Login()
        NoTempFolder()
        Dim ls_Tag = Tag()
        AddQuotation(ls_Tag)
        Dim lo_Zoom As New frmZoomDetails With {.pTitle = "Export " & ls_Tag, .pCanExportToExcel = True, .MdiParent = BasCommon.ow_Main,
            .pQuery = "SELECT qhName AS [Name], qhNetAmount AS [Net Amount] FROM QuotationHeader WHERE qhName = 'Quot " & ls_Tag & "'"}
        Try
            Ui.Run(Sub() lo_Zoom.Show(), DialogResult.OK)
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Zoom, "tsbExportToExcel"), DialogResult.OK)
            Dim ls_Text = IO.File.ReadAllText(ExportedFile(lo_Msgs, "Export Report"))
            Assert.Contains("Quot " & ls_Tag, ls_Text)
            Assert.Contains("1045", ls_Text)
        Finally
            lo_Zoom.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ChartZoom_SavesThePicture()
        Session.Login()
        Dim lo_Data As New DataTable
        lo_Data.Columns.Add("Product", GetType(String))
        lo_Data.Columns.Add("Count", GetType(Decimal))
        lo_Data.Rows.Add("A", 4D)
        Dim ls_File = IO.Path.Combine(IO.Path.GetTempPath(), "qt_chart_" & Tag() & ".png")
        Dim lo_Zoom As New frmMISZoom With {.pTitle = "Products", .pDataTable = lo_Data, .pCanExportToPng = True}
        Try
            Ui.Run(Sub() lo_Zoom.Show(), DialogResult.OK)
            ' the save dialog is answered as a user does: a file name typed, then Save
            Dim lo_Sfd = Member(lo_Zoom, "sfd_MIS")
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Zoom, "tsbExport"), DialogResult.OK,
                                 Sub(dlg)
                                     ' The save dialog's file-name box and Save button are reached
                                     ' by member name and driven as typed input.
                                     DirectCast(Member(lo_Sfd, "fileNameComboBox"), Control).Text = ls_File
                                     DirectCast(Member(lo_Sfd, "openSaveButton"), Button).PerformClick()
                                 End Sub)
            ' The message must carry the full path of the saved file.
            Assert.Contains("QuotationTracker|MIS Save Sucessfully! FileName : - " & ls_File, lo_Msgs)
            Using lo_Png As New Bitmap(ls_File)
                ' The PNG's width must equal the chart's width, so the picture is the chart at its
                ' shown size.
                Assert.Equal(DirectCast(Member(lo_Zoom, "ucMIS"), UltraChart).Width, lo_Png.Width)
            End Using
        Finally
            lo_Zoom.Close()
        End Try
    End Sub

End Class
