' Trims the report tree to fit the calling context, fills the From/To date pickers from
' quick-period menu items, and turns the selected tree node's Tag into an SQL string whose result
' fills the report grid. Period menu items write both pickers, check them and then call
' wp_ShowReport; btnShow calls wp_Query, which maps the node Tag to one wf_Query_ function and
' binds the returned table to ultragrdReports. The pieces share form state: CallingFrm decides
' which tree branches exist, tvReports.SelectedNode picks the query, and lg_Edition shapes the
' lookup-list query. Each handler shows exceptions in a message box and sets the cursor back
' afterwards.
Imports Microsoft.Office.Interop
Imports System.IO.Path

Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinChart

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports System.ComponentModel
Imports System.drawing.Printing
Imports System.Drawing.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports ZipHelper
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports operations = QuotationTracker.frmMain.DateWise
Imports ops = QuotationTracker.frmPopup.ErrorEvent

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

#End Region
#Region "Nodes"
    ''' <summary>
    ''' Removes top-level branches from the first root node's children, looked up by node key,
    ''' depending on CallingFrm. "My", "Coordinator", "Team" and "Adhoc" all drop keys 10, 11, 12,
    ''' 14, 15 and 17. "Organization" keeps key 10 and drops the other five. Any other CallingFrm
    ''' value leaves the tree unchanged. Each node is fetched by key first and then removed.
    ''' </summary>
    Private Sub wp_RemoveNodes_Enterprise()

        Me.Cursor = Cursors.WaitCursor
        Dim nd As TreeNode
        Try
            Select Case Me.CallingFrm
                Case "My"

                    nd = tvReports.Nodes(0).Nodes("10")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("11")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("12")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("14")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("15")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("17")
                    tvReports.Nodes.Remove(nd)


                Case "Coordinator"

                    nd = tvReports.Nodes(0).Nodes("10")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("11")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("12")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("14")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("15")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("17")
                    tvReports.Nodes.Remove(nd)


                Case "Team"

                    nd = tvReports.Nodes(0).Nodes("10")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("11")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("12")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("14")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("15")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("17")
                    tvReports.Nodes.Remove(nd)

                Case "Adhoc"

                    nd = tvReports.Nodes(0).Nodes("10")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("11")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("12")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("14")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("15")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("17")
                    tvReports.Nodes.Remove(nd)


                Case "Organization"

                    nd = tvReports.Nodes(0).Nodes("11")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("12")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("14")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("15")
                    tvReports.Nodes.Remove(nd)
                    nd = tvReports.Nodes(0).Nodes("17")
                    tvReports.Nodes.Remove(nd)

            End Select
        Catch ex As Exception
            ' If any lookup or removal throws, the message is shown and the remaining removals in
            ' that case are skipped, so the tree can be left partly trimmed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        ' This sits after the Try block so the cursor is reset whether or not a removal failed.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Date Range"
    ''' <summary>
    ''' Opens the quick-date context menu Cmsquickdates anchored to btnDates, offset 2 pixels right
    ''' and down from the button's top-left corner.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal EVENTARGS As EventArgs) Handles btnDates.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim LeftTop As New Point
            LeftTop.X = 2
            LeftTop.Y = 2
            Cmsquickdates.Show(btnDates, LeftTop)
            LeftTop = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Runs the query for the selected tree node. wp_Query catches its own exceptions, so this
    ''' handler mainly brackets the call with the wait cursor.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal EVENTARGS As EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Query()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the range to the current week. DatePeriod.Current.Week fills dtpFrom and dtpTo through
    ''' its arguments, and both start as default Date values until that call assigns them.
    ''' </summary>
    Private Sub tsmithisweek_Click(ByVal sender As System.Object, ByVal EVENTARGS As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            'This Week
            clsApp.DatePeriod.Current.Week(dtpFrom, dtpTo)
            ' Both pickers are checked before their values are set, so the range is marked as in
            ' use when wp_ShowReport reads it.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo

            ' The report refreshes right away, so choosing a period both sets the dates and reruns
            ' the report.
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same steps as the current-week item, but DatePeriod.Previous.Week supplies the bounds of the
    ''' week before the current one.
    ''' </summary>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal EVENTARGS As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            ' Last week
            clsApp.DatePeriod.Previous.Week(dtpFrom, dtpTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo

            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Current-month range: DatePeriod.Current.Month returns both bounds, the pickers are checked
    ''' and set, and the report reruns.
    ''' </summary>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            'This month
            clsApp.DatePeriod.Current.Month(dtpFrom, dtpTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo


            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Previous-month range. The two Date locals are declared outside the Try, but only the period
    ''' call fills them.
    ''' </summary>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal EVENTARGS As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        'Last month
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            clsApp.DatePeriod.Previous.Month(dtpFrom, dtpTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo

            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Current-year range: the bounds come from DatePeriod.Current.Year and are copied into both
    ''' checked pickers before the report reruns.
    ''' </summary>
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal EVENTARGS As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        'This year
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            clsApp.DatePeriod.Current.Year(dtpFrom, dtpTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo

            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Previous-year range, built the same way as the other period items with
    ''' DatePeriod.Previous.Year.
    ''' </summary>
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal EVENTARGS As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        'Last year
        Dim dtpFrom As Date = New Date
        Dim dtpTo As Date = New Date
        Try
            clsApp.DatePeriod.Previous.Year(dtpFrom, dtpTo)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dtpFrom
            dtpToDate.Value = dtpTo

            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Unchecks both pickers and keeps their stored values, so no date range is marked as in use,
    ''' then reruns the report. Unlike the other period items, this one does not switch to the wait
    ''' cursor.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal EVENTARGS As EventArgs) Handles tsmiAll.Click
        Try
            dtpFromDate.Checked = False
            dtpToDate.Checked = False
            wp_ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub
#End Region

#Region "Query"
    ''' <summary>
    ''' Chooses and runs the query for the selected report node. The first Select lists group-node
    ''' tags (0, 10, 1006, 1007, 11 through 17, 1503); for these nothing runs and the grid keeps its
    ''' current data. Any other tag is converted to a string and matched against the numeric report
    ''' codes below. For example, Tag 1003 becomes "1003", matches Case 1003, and the product list
    ''' query is run.
    ''' </summary>
    Private Sub wp_Query()
        Me.Cursor = Cursors.WaitCursor

        Dim dtSource As DataTable
        Dim strOutputSQL As String = ""
        Dim fnCode As String

        Try
            ' If no node is selected, SelectedNode is Nothing, reading Tag throws, and the catch
            ' below reports it.
            Select Case tvReports.SelectedNode.Tag
                Case 0, 10, 1006, 1007, 11, 12, 13, 14, 15, 1503, 16, 17

                Case Else
                    dtSource = New DataTable
                    fnCode = CStr(tvReports.SelectedNode.Tag)

                    ' fnCode is a String compared with Integer case values, so VB converts the
                    ' string to a number when comparing. A tag with no matching case leaves
                    ' strOutputSQL at its initial empty value, and that empty value is still
                    ' passed to FillStatement.
                    Select Case fnCode
                        Case 1001
                            strOutputSQL = wf_Query_1001()
                        Case 1002
                            strOutputSQL = wf_Query_1002()
                        Case 1003
                            strOutputSQL = wf_Query_1003()
                        Case 1004
                            strOutputSQL = wf_Query_1004()
                        Case 1005
                            strOutputSQL = wf_Query_1005()
                        Case 100601
                            strOutputSQL = wf_Query_100601()
                        Case 100602
                            strOutputSQL = wf_Query_100602()
                        Case 1008
                            strOutputSQL = wf_Query_1008()
                        Case 100701
                            strOutputSQL = wf_Query_100701()
                        Case 100702
                            strOutputSQL = wf_Query_100702()
                        Case 1101
                            strOutputSQL = wf_Query_1101()
                        Case 1102
                            strOutputSQL = wf_Query_1102()
                        Case 1103
                            strOutputSQL = wf_Query_1103()
                        Case 1104
                            strOutputSQL = wf_Query_1104()
                        Case 1201
                            strOutputSQL = wf_Query_1201()
                        Case 1202
                            strOutputSQL = wf_Query_1202()
                        Case 1203
                            strOutputSQL = wf_Query_1203()
                        Case 1204
                            strOutputSQL = wf_Query_1204()
                        Case 1205
                            strOutputSQL = wf_Query_1205()
                        Case 1301
                            strOutputSQL = wf_Query_1301()
                        Case 1302
                            strOutputSQL = wf_Query_1302()
                        Case 1303
                            strOutputSQL = wf_Query_1303()
                        Case 1304
                            strOutputSQL = wf_Query_1304()
                        Case 1401
                            strOutputSQL = wf_Query_1401()
                        Case 1402
                            strOutputSQL = wf_Query_1402()
                        Case 1501
                            strOutputSQL = wf_Query_1501()
                        Case 1502
                            strOutputSQL = wf_Query_1502()
                        Case 150301
                            strOutputSQL = wf_Query_150301()
                        Case 150302
                            strOutputSQL = wf_Query_150302()
                        Case 1601
                            strOutputSQL = wf_Query_1601()
                        Case 1701
                            strOutputSQL = wf_Query_1701()
                    End Select
                    ' The SQL is executed through the shared data store and the resulting table is
                    ' bound to the grid. Clearing the local dtSource afterwards only drops this
                    ' method's reference; the grid keeps the table it was given.
                    dtSource = clsDataStore.Access.FillStatement(strOutputSQL)
                    ultragrdReports.DataSource = dtSource
                    dtSource = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds the employee list query. Each employee's profile, designation (a usrChild row) and
    ''' coordinator (a second copy of Employee joined on empCoordinator_empID) are all LEFT JOINed,
    ''' so employees without any of these still appear with blank columns. The joins are nested in
    ''' parentheses as the Access SQL dialect requires when joining more than two tables.
    ''' </summary>
    Private Function wf_Query_1001() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strSQL As String =
                   "SELECT Employee.empName AS Name, Employee.empAddress AS Address, " _
                & " Employee.empTelNo AS Telephone,Employee.empMobileNo AS [Mobile No], Employee.empEmail AS Email, ucDesignation.usrcName AS [Designation]," _
                & " EmployeeCO.empName AS [Coordinator],  " _
                & " Employee.empMonthlyTarget AS [Monthly Target], " _
                & " Employee.empJoinDate AS [Joining Date], Employee.empLeaveDate AS [Leaving Date]," _
                & " Employee.empLoginID as [Login Name], Profile.profName AS Profile,Employee.empRemarks AS [Notes]," _
                & " Employee.empIsActive AS [IsActive]" _
                & " FROM ((Employee LEFT JOIN Profile ON Employee.profID = Profile.profID)" _
                & " LEFT JOIN usrChild AS ucDesignation ON Employee.empDesignation_usrcID= ucDesignation.usrcID)" _
                & " LEFT JOIN Employee AS EmployeeCO ON Employee.empCoordinator_empID = EmployeeCO.empID" _
                & " ORDER BY Employee.empName"


            ' Returning from inside the Try means the cursor line after the Try never runs on
            ' success; wp_Query resets the cursor itself.
            Return strSQL

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        ' Reached only after a caught exception. In that case the function ends without a Return
        ' and yields Nothing as its result.
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Builds the customer list query. usrChild is joined twice under two aliases, Region and
    ''' CustomerType, because both the region and the customer type are stored as usrChild IDs on
    ''' the customer row. LEFT JOINs keep customers that have no region or type.
    ''' </summary>
    Private Function wf_Query_1002() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strSQL As String = _
                   "SELECT Customer.cusName AS [Name],Customer.cusContactPerson as [Contact Person], " _
                 & " Customer.cusAddress AS [Address], Customer.cusTelNo AS [Telephone No], Customer.cusMobileNo AS [Mobile No], " _
                 & " Customer.cusFaxNo AS [Fax No], Customer.cusEmail AS [Email], Customer.cusWebsite AS [Website], Customer.cusTax AS [Tax No], CustomerType.usrcName as [Customer Type], Region.usrcName as [Region], Customer.cusRemarks AS [Notes],cusIsActive AS IsActive" _
                 & " FROM (Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID) " _
                 & " LEFT JOIN usrChild AS CustomerType ON Customer.cusType_usrcID = CustomerType.usrcID" _
                 & " ORDER BY Customer.cusName"

            Return strSQL

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Builds the product list query. It uses a single LEFT JOIN to usrChild for the product type,
    ''' so no parentheses are needed. Products with no type still appear with an empty Type.
    ''' </summary>
    Private Function wf_Query_1003() As String
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim strsql As String = _
             " SELECT prod.prodName as [Name], uc.usrcName AS [Type], prod.prodCode as [Code], prod.prodHSNCode AS [HSN Code], prod.prodUnit AS [Unit], " _
             & " prod.prodPrice as [Price], prod.prodDescription as [Description],prodNotes AS [Notes], prod.prodIsActive AS [IsActive]" _
             & " FROM Product prod" _
             & " LEFT JOIN usrChild uc ON uc.usrcID = prod.prodType_usrcID " _
             & " ORDER BY prod.prodName "


            ' VB names are case-insensitive, so strSQL here is the strsql declared above.
            Return strSQL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Builds the lookup-value list (usrChild rows with their usrParent group name). lg_Edition
    ''' decides which parent groups are excluded, and for editions 1 and 6 it also drops the
    ''' IsActive column. For a value outside 1 to 7, no case matches, strsql is never assigned, and
    ''' the function returns Nothing.
    ''' </summary>
    Private Function wf_Query_1004() As String
        Me.Cursor = cursors.WaitCursor

        Try
            Dim strsql As String
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        ' Editions 1 and 6 exclude groups 1, 2, 3, 5-8 and 13-20. That leaves
                        ' group 4, groups 9-12 and any group above 20.
                        Case 1, 6
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " _
                                   & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                                   & " WHERE usrParent.usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName,usrcName "
                        ' Editions 2 and 3 build the same text. Compared with editions 1 and 6,
                        ' they also show group 2 and add the IsActive column.
                        Case 2
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name],usrChild.usrcIsActive AS [IsActive] FROM usrChild " _
                                  & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                                  & " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName,usrcName "
                        Case 3
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name],usrChild.usrcIsActive AS [IsActive] FROM usrChild " _
                                   & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                                   & " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName,usrcName "
                        ' Editions 4 and 7 build the same text. They exclude 2-7, 13-16 and 18-20,
                        ' which leaves groups 1, 8 through 12, 17 and any group above 20.
                        Case 4
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name],usrChild.usrcIsActive AS [IsActive] FROM usrChild " _
                           & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                           & " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName,usrcName "
                        Case 7
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name],usrChild.usrcIsActive AS [IsActive] FROM usrChild " _
                           & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                           & " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName,usrcName "
                        ' Edition 5 has the shortest exclusion list (2-7 and 13-16), so groups 18,
                        ' 19 and 20 also appear, on top of the edition 4 set.
                        Case 5
                            strsql = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name],usrChild.usrcIsActive AS [IsActive] FROM usrChild " _
                           & " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " _
                           & " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16) ORDER BY usrpName, usrcName "
                    End Select

            End Select

            ' The outer Case 1 To 7 only screens the range; the inner Select does the actual
            ' choice, so both must be updated when an edition is added.
            Return strSql

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
#End Region
End Class
