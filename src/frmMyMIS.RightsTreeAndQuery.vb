' Builds the MIS report tree for the quotation module and turns the chosen tree node into a
' grouped count query whose result feeds both the grid and the chart. wp_FillTreeView creates the
' nodes, keyed by numeric strings. In edition 5 it adds Team and splits Product and Customer into
' Name and Type children. wp_RemoveNodes then prunes nodes by key for the "My" screen, so it must
' run after the tree is filled. wp_Query maps the selected node's key to a wf_Query_ function,
' runs the SQL, relabels null groups and binds the table, while each query builder narrows rows by
' employee and team and by optional date limits from the two pickers.
Imports BasCommon

Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Drawing.Imaging

Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Excel
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win

Imports QuotationTracker.DefDrp
Imports QuotationTracker.DefBnd
Imports QuotationTracker.DefCmb
Imports QuotationTracker.DefTxt
Imports QuotationTracker.Letters
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Declaration Section"

#End Region

#Region "User Defined Procedures And Functions"
    ''' <summary>
    ''' Counts quotations per customer type for node 100602. The LEFT JOINs keep quotations whose
    ''' customer or type is missing, so they fall into a null group that wp_Query relabels "-NONE-".
    ''' The constant 0.01 fills the [%] column; nothing here computes a percentage. If an error is
    ''' caught, the function ends without a Return, so the caller gets Nothing.
    ''' </summary>
    Private Function wf_Query_CusType_100602() As String
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String = ""
        Dim Condition As New ClsConditionBuilder
        Try
            ls_SQL = "SELECT usrChild.usrcName AS [Customer Type]," + _
                         "Count(QuotationHeader.qhID) AS [Count]," + _
                         "0.01 AS [%] FROM (QuotationHeader LEFT JOIN Customer ON QuotationHeader.cusID = Customer.cusID)" + _
                         "Left Join usrChild on Customer.cusType_usrcID=usrChild.usrcID"
            'If SalesPerson Trace
            If lg_Edition = 5 Then
                ' In edition 5 the filter depends on which screen opened the form; a CallingFrm
                ' value outside these five cases adds no WHERE clause.
                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL + " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        ' A team ID of -1 means no team restriction, so for example empID 12 with
                        ' TeamID -1 yields only WHERE QuotationHeader.empID =12.
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL + " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_SQL = ls_SQL + " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL + " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' An employee ID of 0 selects the whole team; any other value narrows the
                        ' team to that one employee.
                        If wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL + " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        ' Adhoc treats 0 as not chosen. Employee 7 with team 0 filters by employee
                        ' only, and team 3 with employee 0 filters by team only. Any other pair,
                        ' including both 0, filters on both IDs.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL = ls_SQL + " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL + " AND QuotationHeader.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Both IDs at -1 means the whole organization, so no WHERE clause is added
                        ' and every quotation is counted.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        Else
                            If wl_Title_empID = 0 Then
                                ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                            Else
                                ls_SQL = ls_SQL + " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                                ls_SQL = ls_SQL + " AND QuotationHeader.empID=" & wl_Title_empID & " "
                            End If
                        End If
                End Select
            Else 'OtherEdition
                ' Outside edition 5 only the employee limit applies; an ID of 0 or below leaves
                ' all quotations in.
                If wl_Title_empID > 0 Then
                    ls_SQL = ls_SQL + " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
                End If
            End If

            ' The builder receives the query with its WHERE part, if any, and appends the date
            ' conditions itself, so no date text is concatenated here.
            Condition.BaseQuery = (ls_SQL)

            ' Date limits apply only while both pickers are enabled; with neither one checked, no
            ' date condition is added.
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                ' From only: .Date drops the picker's time, so a From value of a day at 15:30
                ' still includes that whole day.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, , True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' The range compares whole dates, with time stripped, as From alone above
                    ' does. The To-only case below compares the full picker Value, time
                    ' included; quotations are stored with a date only, so the To day is kept.
                    Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.InBetween, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    Condition.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                End If
            End If
            ' GROUP BY is appended after the builder's output so that it follows every condition;
            ' adding it earlier would put the date conditions after the grouping clause.
            ls_SQL = Condition.GetQuery

            ls_SQL = ls_SQL + " GROUP BY  usrChild.usrcName"

            Me.Cursor = Cursors.Arrow
            Return ls_SQL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Picks the rights record for the module matching CallingFrm. Both the Excel and the PNG
    ''' export buttons follow the same canExportExcel flag. An unmatched CallingFrm leaves the
    ''' freshly created ModuleRights in place.
    ''' </summary>
    Private Sub wp_CheckViewRights()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ModRights As New ModuleRights
            Select Case CallingFrm
                Case "My"
                    ModRights = gf_GetModuleRights(eModules.My_Reports_MIS)
                Case "Coordinator"
                    ModRights = gf_GetModuleRights(eModules.Coordinator_Reports_MIS)
                Case "Team"
                    ModRights = gf_GetModuleRights(eModules.Team_Reports_Team_MIS)
                Case "Adhoc"
                    ModRights = gf_GetModuleRights(eModules.Adhoc_Reports_MIS)
                Case "Organization"
                    ModRights = gf_GetModuleRights(eModules.Organization_Reports_MIS)
            End Select
            tsbExportToExcel.Enabled = ModRights.canExportExcel
            tsbExportToPng.Enabled = ModRights.canExportExcel
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Pruning goes by edition number: 4 and 7 take out the Employee node, 5 takes out Employee and
    ''' Team, and other editions keep the full tree. Nodes are looked up by key, so wp_FillTreeView
    ''' must have run first.
    ''' </summary>
    Private Sub wp_RemoveNodes()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 4
                    wp_RemoveNodes_Professional()
                Case 7
                    wp_RemoveNodes_Premium()
                Case 5
                    wp_RemoveNodes_Enterprise()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_RemoveNodes_Professional()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    ' The path is root, then Quotation ("10"), then the child by key. Remove on
                    ' the root collection still detaches the node from its own parent.
                    Dim tnMod As TreeNode = tvMIS.Nodes(0).Nodes("10").Nodes("1002")
                    tvMIS.Nodes.Remove(tnMod)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_RemoveNodes_Premium()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    Dim tnMod As TreeNode = tvMIS.Nodes(0).Nodes("10").Nodes("1002")
                    tvMIS.Nodes.Remove(tnMod)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_RemoveNodes_Enterprise()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case CallingFrm
                Case "My"
                    Dim tnMod As TreeNode = tvMIS.Nodes(0).Nodes("10").Nodes("1002")
                    tvMIS.Nodes.Remove(tnMod)
                    ' Team ("1003") is added only in edition 5, which is the only edition routed
                    ' to this method.
                    tnMod = tvMIS.Nodes(0).Nodes("10").Nodes("1003")
                    tvMIS.Nodes.Remove(tnMod)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each node's Name is its numeric key, and wp_Query dispatches on that Name; the Tag holds the
    ''' same number as an integer. Child keys append two digits to the parent key, for example 1004
    ''' becomes 100401.
    ''' </summary>
    Private Sub wp_FillTreeView()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim tnRoot As TreeNode = tvMIS.Nodes.Add("0", "MIS")
            tnRoot.Tag = 0
            tnRoot.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

            Dim tnMod As TreeNode = tnRoot.Nodes.Add("10", "Quotation")
            tnMod.Tag = 10
            tnMod.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

            'Menu Items
            Dim tnItem As TreeNode = tnMod.Nodes.Add("1001", "Type Wise")
            tnItem.Tag = 1001

            tnItem = tnMod.Nodes.Add("1002", "Employee")
            tnItem.Tag = 1002

            ' Team is added only in edition 5, which is why only the Enterprise pruning removes
            ' "1003".
            If lg_Edition = 5 Then
                Dim tnSubItem As TreeNode = tnMod.Nodes.Add("1003", "Team")
                tnSubItem.Tag = 1003
            End If

            tnItem = tnMod.Nodes.Add("1004", "Product")
            tnItem.Tag = 1004

            ' In edition 5 Product becomes a bold parent with Name and Type children, and wp_Query
            ' then skips Product itself. In other editions Product is a leaf and is queried
            ' directly.
            If lg_Edition = 5 Then
                tnItem.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

                Dim tnSubItem As TreeNode = tnItem.Nodes.Add("100401", "Name")
                tnSubItem.Tag = 100401

                tnSubItem = tnItem.Nodes.Add("100402", "Type")
                tnSubItem.Tag = 100402
            End If

            tnItem = tnMod.Nodes.Add("1005", "Brand")
            tnItem.Tag = 1005

            tnItem = tnMod.Nodes.Add("1006", "Customer")
            tnItem.Tag = 1006

            If lg_Edition = 5 Then
                tnItem.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

                Dim tnSubItem As TreeNode = tnItem.Nodes.Add("100601", "Name")
                tnSubItem.Tag = 100601

                tnSubItem = tnItem.Nodes.Add("100602", "Type")
                tnSubItem.Tag = 100602
            End If

            ' Expanding from node 0 opens every level, so all report items are visible without
            ' extra clicks.
            tvMIS.Nodes(0).ExpandAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the report for the selected node and binds the same table to the grid and the chart.
    ''' Parent nodes are skipped with Exit Try, which still resets the cursor and leaves the
    ''' previous data bound.
    ''' </summary>
    Private Sub wp_Query()
        Me.Cursor = Cursors.WaitCursor
        Dim wl_MenuItem As Long
        Dim ls_SQL As String = ""
        Dim dtDataSource As DataTable
        Try
            ' The node name is a string compared with numeric cases, so "1004" matches 1004. In
            ' edition 5, 1004 and 1006 are parents of child reports; in other editions they are
            ' leaves and go on to be queried.
            If lg_Edition = 5 Then
                Select Case tvMIS.SelectedNode.Name
                    Case 0, 10, 1004, 1006
                        Exit Try
                End Select
            Else
                Select Case tvMIS.SelectedNode.Name
                    Case 0, 10
                        Exit Try
                End Select
            End If

            dtDataSource = New DataTable

            wl_MenuItem = CLng(tvMIS.SelectedNode.Name)

            ' The Name sub-items reuse their parent's builder: 100401 runs the same query as 1004,
            ' and 100601 the same as 1006.
            Select Case wl_MenuItem
                Case 1001
                    ls_SQL = wf_Query_QuotType_1001()
                Case 1002
                    ls_SQL = wf_Query_QuotEmp_1002()
                Case 1003
                    ls_SQL = wf_Query_QuotTeam_1003()
                Case 1004
                    ls_SQL = wf_Query_QuotProd_1004()
                Case 100401
                    ls_SQL = wf_Query_QuotProd_1004()
                Case 100402
                    ls_SQL = wf_Query_ProdType_100402()
                Case 1005
                    ls_SQL = wf_Query_prodBrand_1005()
                Case 1006
                    ls_SQL = wf_Query_CusName_1006()
                Case 100601
                    ls_SQL = wf_Query_CusName_1006()
                Case 100602
                    ls_SQL = wf_Query_CusType_100602()
            End Select

            ' Each label passed below must match the column alias in the matching query, for
            ' example "Customer Type" for 100602.
            dtDataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' Every row is checked for a null label, so a null group gets it in any position.
            If tvMIS.SelectedNode.Name = "1001" Then
                ' An empty result is bound unchanged; relabeling runs only when rows came back.
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Quotation Type", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "1002" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Employee", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "1003" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Team", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "1004" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Product", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "100401" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Product", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "100402" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Product Type", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "1005" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Brand", "-NONE-")
                End If
            End If

            ' The 1006 relabel only matters in editions 4 and 7, because edition 5 stops at 1006
            ' before querying.
            If lg_Edition = 4 Or lg_Edition = 7 Then
                If tvMIS.SelectedNode.Name = "1006" Then
                    If dtDataSource.Rows.Count > 0 Then
                        gp_LabelNullGroup(dtDataSource, "Customer", "-NONE-")
                    End If
                End If
            End If

            If tvMIS.SelectedNode.Name = "100601" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Customer", "-NONE-")
                End If
            End If

            If tvMIS.SelectedNode.Name = "100602" Then
                If dtDataSource.Rows.Count > 0 Then
                    gp_LabelNullGroup(dtDataSource, "Customer Type", "-NONE-")
                End If
            End If

            ' Both controls take the same table; clearing the local reference leaves the table
            ' held only by the two bindings.
            Me.grdMIS.DataSource = dtDataSource
            Me.ucMIS.DataSource = dtDataSource
            dtDataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Counts enquiries grouped by the customer type recorded on each enquiry. It uses the same
    ''' employee, team and date rules as the quotation builders, but on Enquiry columns. A caught
    ''' error ends the function without a Return, so Nothing comes back.
    ''' </summary>
    Private Function wf_Query_1003() As String
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String = ""
        Dim Condition As New ClsConditionBuilder
        Try
            ls_SQL = "SELECT usrChild.usrcName AS [Customer Type]," + _
                        "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] FROM Enquiry  " + _
                        "LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID "

            If lg_Edition = 5 Then '' SalesPerson Trace
                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL + " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL + " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        ls_SQL = ls_SQL + " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL + " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL + " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL = ls_SQL + " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL + " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Both IDs at -1 means no WHERE clause, so every enquiry is counted.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        Else
                            If wl_Title_empID = 0 Then
                                ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                ls_SQL = ls_SQL + " WHERE Enquiry.tID =" & wl_Title_TeamID
                                ls_SQL = ls_SQL + " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If
                End Select
            Else 'OtherEdition
                If wl_Title_empID > 0 Then
                    ls_SQL = ls_SQL + " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            Condition.BaseQuery = (ls_SQL)

            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    Condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, , True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    Condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.InBetween, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                ' When only the To date is given, the comparison uses the picker's full Value,
                ' time included, unlike the From cases, which strip the time with .Date.
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    Condition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                End If
            End If
            ls_SQL = Condition.GetQuery

            ' Appended after GetQuery so that the grouping follows all employee, team and date
            ' conditions.
            ls_SQL = ls_SQL + " GROUP BY usrChild.usrcName"

            Me.Cursor = Cursors.Arrow
            Return ls_SQL

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

#End Region


End Class
