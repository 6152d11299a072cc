' Sets the form's heading and filter-description labels, handles the form's load, resize, close
' and keyboard events, and builds the SQL for two grouped quotation counts. The selected tree
' node's Tag works as a report code: "1001", "1002", "1003" and "1005" apply in every edition,
' "1004" and "1006" only when lg_Edition is 4 or 7, and the six-digit codes only when it is 5.
' CallingFrm is shared state that picks the window title, which module-level form reference is
' cleared on close, and, in edition 5, which WHERE clause the query builders emit. Each query
' builder starts from a base SELECT, appends team and employee filters from wl_Title_TeamID and
' wl_Title_empID, passes the text to ClsConditionBuilder for the date conditions, and then appends
' GROUP BY.
#Region "Imports"
Imports Microsoft.Office.Interop
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient
#End Region

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Variable Declaration"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Writes a readable description of the active date filter into lblFilteredBy, using the same
    ''' four-way check of the two pickers' Checked flags for every report code it knows. For
    ''' example, with only the To picker checked, the label reads "Quotation date till " followed by
    ''' that picker's short date. A code that matches none of the lists leaves the label as it was.
    ''' </summary>
    Private Sub wp_SetFilterTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String
        Try

            ' If no node is selected, SelectedNode is Nothing, and reading Tag throws; that
            ' exception lands in the Catch below and is shown in a message box.
            ls_SQL = tvMIS.SelectedNode.Tag

            Select Case ls_SQL
                Case "1001", "1002", "1003", _
                     "1005"
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                    ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                    Else
                        lblFilteredBy.Text = "All Quotation"
                    End If
            End Select

            ' Edition 4 and 7 share the plain codes "1004" and "1006", while edition 5 splits the
            ' same reports into the subcodes handled next, so a given edition only ever matches
            ' one of these two blocks.
            If lg_Edition = 4 Or lg_Edition = 7 Then
                Select Case ls_SQL
                    Case "1004", "1006"
                        If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                            lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                        ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                            lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                        ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                            lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                        Else
                            lblFilteredBy.Text = "All Quotation"
                        End If
                End Select
            End If

            If lg_Edition = 5 Then

                Select Case ls_SQL
                    Case "100401", "100402", "100601", _
                         "100602"
                        If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                            lblFilteredBy.Text = "Quotation date for the period " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate) & " To " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                        ElseIf dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                            lblFilteredBy.Text = "Quotation date from " & FormatDateTime(dtpFromDate.Value, DateFormat.ShortDate)
                        ElseIf dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                            lblFilteredBy.Text = "Quotation date till " & FormatDateTime(dtpToDate.Value, DateFormat.ShortDate)
                        Else
                            lblFilteredBy.Text = "All Quotation"
                        End If

                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' The cursor is reset after the Try block, so it runs both after success and after a
        ' caught exception.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Maps the selected node's report code to the grouping name shown in lblHeading, with the same
    ''' edition split as wp_SetFilterTitle. Codes that match no case keep the previous heading.
    ''' </summary>
    Private Sub wp_SetTitle()
        Me.Cursor = Cursors.WaitCursor

        Dim ls_SQL As String
        Try
            ls_SQL = tvMIS.SelectedNode.Tag

            Select Case ls_SQL
                Case "1001"
                    lblHeading.Text = "Quotation Type wise"
                Case "1002"
                    lblHeading.Text = "Employee Wise"
                Case "1003"
                    lblHeading.Text = "Team Wise"
                Case "1005"
                    lblHeading.Text = "Brand Wise"
            End Select
            If lg_Edition = 4 Or lg_Edition = 7 Then
                Select Case ls_SQL
                    Case "1004"
                        lblHeading.Text = "Product Wise"
                    Case "1006"
                        lblHeading.Text = "Customer Wise"
                End Select
            End If
            If lg_Edition = 5 Then
                Select Case ls_SQL
                    Case "100401"
                        lblHeading.Text = "Product Wise"
                    Case "100402"
                        lblHeading.Text = "Product Type Wise"
                    Case "100601"
                        lblHeading.Text = "Customer Wise"
                    Case "100602"
                        lblHeading.Text = "Customer Type Wise"
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Part of the IMaster contract; frmMyMIS_Load calls it during start-up.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Part of the IMaster contract, like wp_Fill above.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Runs on every change of the client area, so the window title is set again on each resize
    ''' from CallingFrm. After the title is applied, txtCount is realigned to the top of lblCount.
    ''' </summary>
    Private Sub frmMyMIS_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    ls_SQL = "My MIS"
                Case "Coordinator"
                    ls_SQL = "Coordinator MIS"
                Case "Team"
                    ls_SQL = "Team MIS"
                Case "Adhoc"
                    ls_SQL = "Adhoc MIS"
                Case "Organization"
                    ls_SQL = "Organization MIS"
            End Select

            gp_SetFormTitle(Me, ls_SQL)
            txtCount.Top = lblCount.Top
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears only the module-level reference that matches this instance's CallingFrm, so that
    ''' reference no longer points at the closed form; the other variants' references are untouched.
    ''' </summary>
    Private Sub frmMyMIS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            Select Case CallingFrm
                Case "My"
                    objfrmMyMIS_My = Nothing
                Case "Coordinator"
                    go_frmMIS_Coordinator = Nothing
                Case "Team"
                    objfrmMyMIS_Team = Nothing
                Case "Adhoc"
                    go_frmMyMIS_Adhoc = Nothing
                Case "Organization"
                    objfrmMyMIS_Org = Nothing
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Escape asks for confirmation before wp_Close. Each Ctrl shortcut acts only when its toolbar
    ''' item is both enabled and visible, so the keyboard never does more than the toolbar currently
    ''' allows. KeyData must equal Ctrl plus the letter exactly, so adding Shift or Alt matches no
    ''' case.
    ''' </summary>
    Private Sub frmMyMIS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim l_intCloseWin As Long

        Try

            If e.KeyValue = Keys.Escape Then
                ' MsgBox returns a MsgBoxResult, which is stored in a Long and compared with
                ' vbYes.
                l_intCloseWin = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If l_intCloseWin = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.D
                        If tsddbFilter.Enabled = True And tsddbFilter.Visible = True Then
                            tsddbFilter.ShowDropDown()
                        End If
                    Case Keys.Control Or Keys.E
                        If tsbExportToExcel.Enabled = True And tsbExportToExcel.Visible = True Then
                            wp_ExportToExcel()
                        End If
                    Case Keys.Control Or Keys.Z
                        If tsbZoom.Enabled = True And tsbZoom.Visible = True Then
                            wp_Zoom()
                        End If
                    Case Keys.Control Or Keys.X
                        If tsbExportToPng.Enabled = True And tsbExportToPng.Visible = True Then
                            wp_ExportToPng()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order of set-up steps matters: labels are cleared first so the helper routines start
    ''' from blank text, and the date pickers are given values before wp_SetCurrentMonth and the
    ''' edition, icon, grid and rights routines run.
    ''' </summary>
    Private Sub frmMyMIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            lblHeading.Text = ""
            txtCount.Text = ""
            lblCustomTitle.Text = ""
            lblFilteredBy.Text = ""
            uegbCustomSearch.BringToFront()
            wp_set_Title_onLoad()
            wp_Fill()
            wp_Retrieve_Attachment()
            wp_Retrieve_AttachmentS()

            wp_FillTreeView()
            ' The string year/month/01 is converted implicitly to a Date, which makes the default
            ' From value the first day of the current month.
            dtpFromDate.Value = CStr(Today.Year) & "/" & Today.Month & "/01"
            dtpToDate.Value = Today
            tvMIS.Focus()
            wp_SetCurrentMonth()
            wp_RemoveNodes()

            wp_SetIcon()
            wp_SetControlEdition()
            wp_SetGirdInterface()
            wp_CheckViewRights()

            ' This comes last because setting SelectedNode raises the TreeView's selection events,
            ' and those then see every setting made above.
            tvMIS.SelectedNode = tvMIS.Nodes(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a query that counts quotations per quotation-type name taken from usrChild. The %
    ''' column is the constant 0.01 on every row. The result looks like SELECT ... FROM
    ''' QuotationHeader LEFT JOIN usrChild ..., then optional WHERE filters and date conditions,
    ''' then GROUP BY usrChild.usrcName.
    ''' </summary>
    Private Function wf_Query_QuotType_1001() As String
        Me.Cursor = Cursors.WaitCursor

        Dim objCB As New ClsConditionBuilder
        Dim ls_SQL As String

        Try

            ls_SQL = "SELECT usrChild.usrcName AS [Quotation Type],Count(QuotationHeader.qhID) AS [Count], 0.01 AS [%] FROM QuotationHeader " & _
                                              "LEFT JOIN usrChild ON QuotationHeader.qhType_usrcID = usrChild.usrcID "


            ' In edition 5 the filter depends on CallingFrm. My and Coordinator always filter by
            ' employee, and add the team unless wl_Title_TeamID is -1. Team treats empID 0 as the
            ' whole team. For example, TeamID 3 with empID 0 gives " WHERE QuotationHeader.tID =3
            ' ".
            If lg_Edition = 5 Then

                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL & " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        ls_SQL = ls_SQL & " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        ' Adhoc filters by employee only when the team is 0, and by team only when
                        ' the employee is 0. Any other pair, including both 0, filters on both
                        ' values.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Organization with both IDs at -1 adds no WHERE, so every quotation is
                        ' counted. EmpID 0 filters by team alone, and any other value filters by
                        ' team and employee.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ls_SQL = ls_SQL
                        ElseIf wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select

            Else

                ' Outside edition 5, CallingFrm is ignored and only a positive employee ID adds a
                ' filter. Zero or a negative value counts quotations from every employee.
                If wl_Title_empID > 0 Then
                    ls_SQL = ls_SQL & " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
                End If

            End If

            ' The text, possibly already containing a WHERE clause, becomes the builder's base,
            ' and the date conditions are then registered through objCB.Add.
            objCB.BaseQuery = ls_SQL

            '' Quotation From Date
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then

                ' Date conditions are added only when both pickers are enabled, and which one
                ' depends on the Checked flags: From only gives >=, both give Between, To only
                ' gives <=, and neither adds nothing. The From date and the Between bounds use
                ' .Date, which drops the time of day. The To-only case passes dtpToDate.Value with
                ' its time part.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If


            ' GROUP BY is appended after GetQuery, so it follows all the WHERE and date conditions
            ' in the final text.
            ls_SQL = objCB.GetQuery()
            ls_SQL = ls_SQL & " GROUP BY  usrChild.usrcName"

            Me.Cursor = Cursors.Arrow
            Return ls_SQL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This is reached only when an exception was caught, since the success path resets the
        ' cursor and returns above.
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Uses the same filter and date logic as wf_Query_QuotType_1001, but counts quotations per
    ''' employee name joined from Employee. Quotations whose empID has no Employee row still appear,
    ''' because the join is a LEFT JOIN.
    ''' </summary>
    Private Function wf_Query_QuotEmp_1002() As String
        Me.Cursor = Cursors.WaitCursor

        Dim objCB As New ClsConditionBuilder
        Dim ls_SQL As String

        Try

            ' The base string ends right after the join condition with no trailing space, so every
            ' clause appended to it starts with a leading space.
            ls_SQL = "select Employee.empName as [Employee], Count(QuotationHeader.qhID) as [Count],0.01 AS [%] from QuotationHeader " & _
                                          "Left Join Employee on QuotationHeader.empID=Employee.empID"

            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ls_SQL = ls_SQL & " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        ls_SQL = ls_SQL & " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL = ls_SQL & " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ls_SQL = ls_SQL
                        ElseIf wl_Title_empID = 0 Then
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            ls_SQL = ls_SQL & " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            ls_SQL = ls_SQL & " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select

            Else

                If wl_Title_empID > 0 Then
                    ls_SQL = ls_SQL & " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
                End If

            End If

            objCB.BaseQuery = ls_SQL

            '' Quotation From Date
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then

                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    objCB.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If


            ' This grouping uses the unqualified column empName, which resolves to the joined
            ' Employee column selected above.
            ls_SQL = objCB.GetQuery()
            ls_SQL = ls_SQL & " GROUP BY  empName"

            Me.Cursor = Cursors.Arrow
            Return ls_SQL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function


#End Region

End Class
