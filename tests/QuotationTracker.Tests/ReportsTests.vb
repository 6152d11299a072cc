' The report screens (Smart Report, MIS, Lead History, Monthly Report), opened through the main menu.
Public Class ReportsTests

    ''' <summary>
    ''' Appends the first 10 hex digits of a fresh GUID ("N" format has no hyphens) to the prefix.
    ''' This keeps rows inserted by one run apart from rows left in the same database by earlier
    ''' runs.
    ''' </summary>
    Private Shared Function NewName(ByVal ps_Prefix As String) As String
        Return ps_Prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>
    ''' Nodes.Find with True matches the key anywhere in the tree, and First throws if no node has
    ''' it. Selecting runs inside Ui.Run, so any message box the selection raises is answered with
    ''' OK and returned as "caption|text". An empty list means none appeared.
    ''' </summary>
    Private Shared Function SelectNode(ByVal po_Form As Form, ByVal ps_Tree As String, ByVal ps_Name As String) As List(Of String)
        Dim lo_Tree = RpCtl(Of TreeView)(po_Form, ps_Tree)
        Dim lo_Node = lo_Tree.Nodes.Find(ps_Name, True).First()
        Return Ui.Run(Sub() lo_Tree.SelectedNode = lo_Node, DialogResult.OK)
    End Function

    <Fact>
    Public Sub SmartReport_EmployeeReport_ShowsTheEmployeesInTheGrid_AndExportsThem()
        NoTempFolder()
        Dim lo_Form = OpenByMenu("mnuOrgReport", "ObjFrmReports")
        Try
            ' The grid is read straight after this, so the report has to be filled by the time the
            ' selection's handler returns.
            Assert.Empty(SelectNode(lo_Form, "tvReports", "1001"))
            Dim lo_Grid = RpCtl(Of DataGridView)(lo_Form, "ultragrdReports")
            Dim ll_Employees = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Employee"))
            ' Counts data rows only: a trailing new row is excluded, so 5 employees must give 5
            ' rows, not 6.
            Assert.Equal(ll_Employees, CLng(lo_Grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)))
            ' Ctrl+E goes straight to the KeyDown handler through reflection, not through the
            ' keyboard. The message list it returns is what the file check below is given.
            Dim lo_Msgs = Ui.Run(Sub() Invoke(lo_Form, "frmReports_KeyDown", lo_Form, New KeyEventArgs(Keys.Control Or Keys.E)), DialogResult.OK)
            Assert.True(IO.File.Exists(ExportedFile(lo_Msgs, "Export Report")))
        Finally
            ' Closing runs inside Ui.Run, so a prompt raised on close is answered with Yes instead
            ' of blocking the test.
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MIS_TypeWise_CountsThisMonthsQuotations_AndExportsThem()
        NoTempFolder()
        ' Dated by the server's GETDATE(), so this month holds at least one quotation when the
        ' server and test clocks agree on the month.
        clsDataStore.Access.InsertStatement("INSERT INTO QuotationHeader (qhName, empID, qhDate, qhNetAmount, qhNo) VALUES (@n, 1, GETDATE(), 10, 1)", {New SqlClient.SqlParameter("@n", NewName("MIS"))})
        Dim lo_Form = OpenByMenu("mnuOrgMIS", "objfrmMyMIS_Org")
        Try
            Assert.Empty(SelectNode(lo_Form, "tvMIS", "1001"))
            ' Half-open range from the first of this month up to, but excluding, the first of next
            ' month. Quotations at any hour of the last day count, and none from next month do.
            Dim ll_Quotes = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM QuotationHeader WHERE qhDate >= @f AND qhDate < @t",
                {New SqlClient.SqlParameter("@f", New Date(Today.Year, Today.Month, 1)), New SqlClient.SqlParameter("@t", New Date(Today.Year, Today.Month, 1).AddMonths(1))}))
            Dim lo_Grid = RpCtl(Of DataGridView)(lo_Form, "grdMIS")
            Assert.Equal("Count", lo_Grid.Columns(1).Name)
            ' With no quotations the count box is expected to be empty rather than "0", hence the
            ' If.
            Assert.Equal(If(ll_Quotes = 0, "", CStr(ll_Quotes)), RpCtl(Of TextBox)(lo_Form, "txtCount").Text)
            Assert.True(IO.File.Exists(ExportedFile(Ui.Run(Sub() Click(lo_Form, "tsbExportToExcel"), DialogResult.OK), "QuotationTracker")))
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MIS_Zoom_OpensTheChartZoomWithTheReportData()
        Dim lo_Form = OpenByMenu("mnuOrgMIS", "objfrmMyMIS_Org")
        Try
            ' Only the zoom's messages are checked; the selection's are ignored here.
            SelectNode(lo_Form, "tvMIS", "1001")
            Dim lo_Zoom As Form = Nothing
            ' Ui.Run hands only modal forms that are not message boxes to the callback. So lo_Zoom
            ' is set only if the zoom is shown as a dialog; the callback keeps it and closes it at
            ' once.
            Dim lo_Messages = Ui.Run(Sub() Invoke(lo_Form, "tsbZoom_Click", Nothing, EventArgs.Empty), DialogResult.OK,
                                     Sub(f)
                                         lo_Zoom = f
                                         f.Close()
                                     End Sub)
            Assert.Empty(lo_Messages)
            Assert.IsType(Of frmMISZoom)(lo_Zoom)
            ' Same compares references: the zoom must receive the grid's own DataSource object,
            ' not a copy.
            Assert.Same(RpCtl(Of DataGridView)(lo_Form, "grdMIS").DataSource, DirectCast(lo_Zoom, frmMISZoom).pDataTable)
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub LeadHistory_SearchByName_FindsTheLead()
        Dim ls_Name = NewName("History")
        ' The GUID part of the name means the search below can match only this lead.
        clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@n, 1, GETDATE())", {New SqlClient.SqlParameter("@n", ls_Name)})
        Dim lo_Form = OpenByMenu("mnuOrgEnquiryHistory", "ObjFrmEnquiryHistory_Org")
        Try
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"))
            RpCtl(Of TextBox)(lo_Form, "txtSName").Text = ls_Name
            ' No message box may appear, and the grid must then hold exactly the one new lead.
            Assert.Empty(Ui.Run(Sub() Click(lo_Form, "btnSearch"), DialogResult.OK))
            Dim lo_Grid = RpCtl(Of DataGridView)(lo_Form, "grdEnquiry")
            Assert.Equal(1, lo_Grid.RowCount)
            Assert.Equal(ls_Name, CStr(lo_Grid.Rows(0).Cells("enqName").Value))
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub LeadHistory_SearchWithAQuote_IsRefused()
        Dim lo_Form = OpenByMenu("mnuOrgEnquiryHistory", "ObjFrmEnquiryHistory_Org")
        Try
            Dim lo_Grid = RpCtl(Of DataGridView)(lo_Form, "grdEnquiry")
            ' Row count before searching; a refused search must leave the grid as it was.
            Dim ll_Before = lo_Grid.RowCount
            Ui.Run(Sub() Click(lo_Form, "btnShowSearch"))
            Dim lo_Name = RpCtl(Of TextBox)(lo_Form, "txtSName")
            lo_Name.Text = "O'Brien"
            ' The refusal is read from the ErrorProvider on the name box, not from the returned
            ' messages, which are ignored.
            Ui.Run(Sub() Click(lo_Form, "btnSearch"), DialogResult.OK)
            Assert.StartsWith("A search string cannot contain", RpCtl(Of ErrorProvider)(lo_Form, "ErrEnquiry").GetError(lo_Name))
            Assert.Equal(ll_Before, lo_Grid.RowCount)
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MonthlyReport_ShowsTheMonthOfANewLead_AndExportsIt()
        NoTempFolder()
        ' A lead dated now with an amount, so the current month has a row in the report.
        clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount) VALUES (@n, 1, GETDATE(), 10)", {New SqlClient.SqlParameter("@n", NewName("Monthly"))})
        Dim lo_Form = OpenByMenu("mnuOrgMonthlyReport", "objfrmMonthlyReport_Org")
        Try
            ' Shown with whatever range the pickers start at; no message box may appear.
            Assert.Empty(Ui.Run(Sub() Click(lo_Form, "btnShow"), DialogResult.OK))
            Dim lo_Grid = RpCtl(Of DataGridView)(lo_Form, "ugMonthlyReport")
            ' A plain string match against today formatted as "MMM yy" in the current culture, so
            ' the form must label months the same way.
            Assert.Contains(lo_Grid.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("Month").Value) = Format(Today, "MMM yy"))
            Assert.True(IO.File.Exists(ExportedFile(Ui.Run(Sub() Click(lo_Form, "tsbExportToExcel"), DialogResult.OK), "QuotationTracker")))
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub SmartReport_MoreFolder_ShowsNoError()
        Dim lo_Form = OpenByMenu("mnuOrgReport", "ObjFrmReports")
        Try
            ' Only checks that selecting this node raises no message box; the grid is not read.
            Assert.Empty(SelectNode(lo_Form, "tvReports", "17"))
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

    <Fact>
    Public Sub MonthlyReport_CountsALeadWonThisMonth_MadeInAnEarlierMonth()
        ' The lead is made a year back but carries status id 1 (the value the count below filters
        ' on) with today as its status date. It lands in this month's won count only if the report
        ' groups won leads by status date.
        clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount, enqStatus_syscID, enqStatusDate, enqBookedAmount) VALUES (@n, 1, @d, 10, 1, @s, 10)",
            {New SqlClient.SqlParameter("@n", NewName("Won")), New SqlClient.SqlParameter("@d", Today.AddYears(-1)), New SqlClient.SqlParameter("@s", Today)})
        Dim lo_Form = OpenByMenu("mnuOrgMonthlyReport", "objfrmMonthlyReport_Org")
        Try
            ' Both pickers are set to today, so the report covers the current month only.
            Ui.Run(Sub()
                       RpCtl(Of DateTimePicker)(lo_Form, "dtpFromMonth").Value = Today
                       RpCtl(Of DateTimePicker)(lo_Form, "dtpToMonth").Value = Today
                   End Sub, DialogResult.OK)
            Assert.Empty(Ui.Run(Sub() Click(lo_Form, "btnShow"), DialogResult.OK))
            ' BETWEEN includes both ends, so the range runs from the first to midnight of the
            ' month's last day. The count includes won leads left by other tests, as the report's
            ' does.
            Dim ll_Won = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Enquiry WHERE enqStatus_syscID = 1 AND enqStatusDate BETWEEN @f AND @t",
                {New SqlClient.SqlParameter("@f", New Date(Today.Year, Today.Month, 1)), New SqlClient.SqlParameter("@t", New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month)))}))
            ' First throws if no row carries this month's label.
            Dim lo_Row = RpCtl(Of DataGridView)(lo_Form, "ugMonthlyReport").Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Month").Value) = Format(Today, "MMM yy"))
            Assert.Equal(ll_Won, CLng(lo_Row.Cells("Won Count").Value))
        Finally
            Ui.Run(Sub() lo_Form.Close())
        End Try
    End Sub

End Class
