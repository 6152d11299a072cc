' Runs the MIS report screen. Selecting a tree node or pressing Show runs a fixed chain of steps:
' set a custom title, query the data into grdMIS, style its columns, fill a percentage column from
' a Count total, then set the titles. Heading nodes, identified by their Name, are filtered out so
' they never run a report. The Fill routines build the tree, and the node Tags they assign (M0, M1
' and so on) are what btnZoom passes to frmMISZoom along with odt_Table. The styling and
' percentage steps catch and show their own exceptions, so a failure in one does not stop the
' steps after it.
Imports SpinsoKey.dbKey
Imports Infragistics.Win
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Runs the selected node's report on demand. Unlike the AfterSelect handler, it first checks
    ''' that a node is selected, because the button can be pressed with nothing selected.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' GoTo lblExit jumps past the report steps straight to restoring the cursor, so
                ' the wait cursor never stays on after a validation exit.
                GoTo lblExit
            End If

            ' The heading nodes (these Names) run no report and leave the grid and titles as they
            ' were; every other node runs its report.
            Select Case tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    GoTo lblExit
            End Select

            ' The order matters: wp_AddTableStyle and wp_CalculatePercentage read the columns and
            ' DataSource that the query step leaves in grdMIS, so they must run after it.
            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        lblExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the same report chain as btnShow_Click whenever the selection changes. AfterSelect is
    ''' raised once a node has been selected, so SelectedNode is set here and is not checked.
    ''' </summary>
    Private Sub tvMIS_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMIS.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tvMIS.SelectedNode.Name
                Case "0", "10", "11", "12", "13", "14", "15"
                    GoTo lblExit
            End Select
            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        lblExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gives the grid's first three columns fixed widths and alignments: a 180-pixel left-aligned
    ''' label column, then two 70-pixel centred columns. A grid with fewer than three columns makes
    ''' Columns(2) throw, and the catch below shows that message.
    ''' </summary>
    Private Sub wp_AddTableStyle()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Tag As String
            If lg_Edition = 5 Then
                ls_Tag = tvMIS.SelectedNode.Name
                Select Case ls_Tag
                    ' In edition 5, nodes 1004 and 1006 are also skipped, so their reports keep
                    ' whatever column layout the grid already has.
                    Case "0", "10", "11", "12", "13", "14", "15", "1004", "1006"
                        GoTo lblExit
                End Select
            Else
                ls_Tag = tvMIS.SelectedNode.Name
                Select Case ls_Tag
                    Case "0", "10", "11", "12", "13", "14", "15"
                        GoTo lblExit
                End Select
            End If

            grdMIS.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)   'bold font
            With grdMIS
                .Columns(0).Width = 180
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).Width = 70
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(2).Width = 70
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

        Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        lblExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Totals the Count column of the grid's DataTable into txtCount, then writes each row's share
    ''' of that total into column 2. For example, rows with counts 30 and 10 give a total of 40, so
    ''' column 2 becomes 75 and 25. This method skips only nodes "0" and "10", but its callers have
    ''' already filtered out the other heading nodes.
    ''' </summary>
    Private Sub wp_CalculatePercentage()
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_Temp As New DataTable
        Try
            Select Case tvMIS.SelectedNode.Name
                Case "0", "10"
                    GoTo lblExit
            End Select
            ' If DataSource is not a DataTable, the cast throws. If it is Nothing, the Rows access
            ' below throws. The catch shows either message.
            ldt_Temp = CType(grdMIS.DataSource, DataTable)
            ' ll_Count is a Long, so the sum returned by Compute is converted to a whole number
            ' when it is assigned. An all-null Count column makes Compute return DBNull, and that
            ' conversion throws into the catch.
            Dim ll_Count As Long
            If ldt_Temp.Rows.Count <> 0 Then
                If tvMIS.SelectedNode.Name = "1005" Then
                    ' An empty filter string makes Compute sum the Count column over every row of
                    ' the table.
                    ll_Count = ldt_Temp.Compute("SUM(Count)", "")
                    txtCount.Text = Math.Round(ll_Count, 2)
                Else
                    ll_Count = ldt_Temp.Compute("SUM(Count)", "")
                    txtCount.Text = ll_Count
                End If

                'Start - calculate % 
                For Each ldr_Icon As DataGridViewRow In grdMIS.Rows
                    ' Reads column 1 as the row's count and stores the rounded percentage in
                    ' column 2. A zero total writes 0 instead of dividing by zero; for example,
                    ' rows 0 and 0 with a total of 0 both show 0.
                    ldr_Icon.Cells(2).Value = If(ll_Count = 0, 0, Math.Round(((ldr_Icon.Cells(1).Value / ll_Count) * 100), 2))
                Next
            Else
                ' An empty result clears the chart, sets its empty-chart text and blanks the
                ' total, so no stale figures from the previous report remain.
                ucMIS.DataSource = Nothing
                ucMIS.EmptyChartText = "Data not available"
                txtCount.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        lblExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Replaces the chart's invalid-data message with a grey, centred, bold 12-point "No Data.".
    ''' FontSizeBestFit is turned off so that the fixed size is kept rather than rescaled.
    ''' </summary>
    Private Sub ucMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMIS.InvalidDataReceived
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
    ''' Gives the line chart the same "No Data." styling as ucMIS, but without its own exception
    ''' handler.
    ''' </summary>
    Private Sub ucLine_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucLine.InvalidDataReceived
        e.Text = "No Data."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub tvMIS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMIS.DoubleClick
    End Sub
    ''' <summary>
    ''' Opens frmMISZoom modally, passing the current odt_Table and the selected node's Tag. The
    ''' root Tag "M0" opens nothing. If no node is selected, reading SelectedNode.Tag throws, and
    ''' the catch shows the message.
    ''' </summary>
    Private Sub btnZoom_Click(sender As Object, e As EventArgs) Handles btnZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_ZoomTag As String = CType(tvMIS.SelectedNode.Tag, String)
            If ls_ZoomTag = "M0" Then
            Else
                Dim lo_Form As New frmMISZoom
                lo_Form.pDataTable = Me.odt_Table
                lo_Form.LoadByTag = ls_ZoomTag
                lo_Form.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' explicitly here once the dialog returns.
                lo_Form.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the gs_DeleteProcdureMSG message, then adds a "My MIS" root tagged M0 with eight
    ''' report children tagged M1 to M8. The string passed to Nodes.Add becomes each node's Name;
    ''' the Tag is the value btnZoom hands to frmMISZoom.
    ''' </summary>
    Private Sub wp_FillMyTreeview()
        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")
        Try
            Dim ltn_MyMIS As TreeNode = tvMIS.Nodes.Add("MyMIS")
            ltn_MyMIS.Text = "My MIS"
            ltn_MyMIS.Tag = "M0"

            Dim ltn_MySOE As TreeNode = ltn_MyMIS.Nodes.Add("MySOE")
            ltn_MySOE.Text = "Source Of Enquiry"
            ltn_MySOE.Tag = "M1"

            Dim ltn_MyRWE As TreeNode = ltn_MyMIS.Nodes.Add("MyRWE")
            ltn_MyRWE.Text = "Region Wise Enquiry"
            ltn_MyRWE.Tag = "M2"

            Dim ltn_MyERCount As TreeNode = ltn_MyMIS.Nodes.Add("MyERCount")
            ltn_MyERCount.Text = "Enquiry Received (Count)"
            ltn_MyERCount.Tag = "M3"

            Dim ltn_MyERValue As TreeNode = ltn_MyMIS.Nodes.Add("MyERValue")
            ltn_MyERValue.Text = "Enquiry Received (Value)"
            ltn_MyERValue.Tag = "M4"

            Dim ltn_MyFwpType As TreeNode = ltn_MyMIS.Nodes.Add("MyFwpType")
            ltn_MyFwpType.Text = "Followup Type"
            ltn_MyFwpType.Tag = "M5"

            Dim ltn_MyDocType As TreeNode = ltn_MyMIS.Nodes.Add("MyDocType")
            ltn_MyDocType.Text = "Document Type"
            ltn_MyDocType.Tag = "M6"

            Dim ltn_MyProWiseCount As TreeNode = ltn_MyMIS.Nodes.Add("MyProWiseCount")
            ltn_MyProWiseCount.Text = "Product Wise (Count)"
            ltn_MyProWiseCount.Tag = "M7"

            Dim ltn_MyProWiseValue As TreeNode = ltn_MyMIS.Nodes.Add("MyProWiseValue")
            ltn_MyProWiseValue.Text = "Product Wise (Value)"
            ltn_MyProWiseValue.Tag = "M8"



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the gs_DeleteProcdureMSG message, then builds the organisation tree in the same shape
    ''' as wp_FillMyTreeview, with the root tagged O0 and its children tagged O1 to O8.
    ''' </summary>
    Private Sub wp_FillOrgTreeview()
        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")
        Try
            Dim ltn_OrgMIS As TreeNode = tvMIS.Nodes.Add("OrgMIS")
            ltn_OrgMIS.Text = "Organization MIS"
            ltn_OrgMIS.Tag = "O0"

            Dim ltn_OrgSOE As TreeNode = ltn_OrgMIS.Nodes.Add("OrgSOE")
            ltn_OrgSOE.Text = "Source Of Enquiry"
            ltn_OrgSOE.Tag = "O1"

            Dim ltn_OrgRWE As TreeNode = ltn_OrgMIS.Nodes.Add("OrgRWE")
            ltn_OrgRWE.Text = "Region Wise Enquiry"
            ltn_OrgRWE.Tag = "O2"

            Dim ltn_OrgERCount As TreeNode = ltn_OrgMIS.Nodes.Add("OrgERCount")
            ltn_OrgERCount.Text = "Enquiry Received (Count)"
            ltn_OrgERCount.Tag = "O3"

            Dim ltn_OrgERValue As TreeNode = ltn_OrgMIS.Nodes.Add("OrgERValue")
            ltn_OrgERValue.Text = "Enquiry Received (Value)"
            ltn_OrgERValue.Tag = "O4"

            Dim ltn_OrgFwpType As TreeNode = ltn_OrgMIS.Nodes.Add("OrgFwpType")
            ltn_OrgFwpType.Text = "Followup Type"
            ltn_OrgFwpType.Tag = "O5"

            Dim ltn_OrgDocType As TreeNode = ltn_OrgMIS.Nodes.Add("OrgDocType")
            ltn_OrgDocType.Text = "Document Type"
            ltn_OrgDocType.Tag = "O6"

            Dim ltn_OrgProWiseCount As TreeNode = ltn_OrgMIS.Nodes.Add("OrgProWiseCount")
            ltn_OrgProWiseCount.Text = "Product Wise (Count)"
            ltn_OrgProWiseCount.Tag = "O7"

            Dim ltn_OrgProWiseValue As TreeNode = ltn_OrgMIS.Nodes.Add("OrgProWiseValue")
            ltn_OrgProWiseValue.Text = "Product Wise (Value)"
            ltn_OrgProWiseValue.Tag = "O8"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the gs_DeleteProcdureMSG message, then builds the team tree in the same shape, with
    ''' the root tagged T0 and its children tagged T1 to T8.
    ''' </summary>
    Private Sub wp_FillTeamTreeview()
        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")
        Try
            Dim ltn_TeamMIS As TreeNode = tvMIS.Nodes.Add("TeamMIS")
            ltn_TeamMIS.Text = "Team MIS"
            ltn_TeamMIS.Tag = "T0"

            Dim ltn_TeamSOE As TreeNode = ltn_TeamMIS.Nodes.Add("TeamSOE")
            ltn_TeamSOE.Text = "Source Of Enquiry"
            ltn_TeamSOE.Tag = "T1"

            Dim ltn_TeamRWE As TreeNode = ltn_TeamMIS.Nodes.Add("TeamRWE")
            ltn_TeamRWE.Text = "Region Wise Enquiry"
            ltn_TeamRWE.Tag = "T2"

            Dim ltn_TeamERCount As TreeNode = ltn_TeamMIS.Nodes.Add("TeamERCount")
            ltn_TeamERCount.Text = "Enquiry Received (Count)"
            ltn_TeamERCount.Tag = "T3"

            Dim ltn_TeamERValue As TreeNode = ltn_TeamMIS.Nodes.Add("TeamERValue")
            ltn_TeamERValue.Text = "Enquiry Received (Value)"
            ltn_TeamERValue.Tag = "T4"

            Dim ltn_TeamFwpType As TreeNode = ltn_TeamMIS.Nodes.Add("TeamFwpType")
            ltn_TeamFwpType.Text = "Followup Type"
            ltn_TeamFwpType.Tag = "T5"

            Dim ltn_TeamDocType As TreeNode = ltn_TeamMIS.Nodes.Add("TeamDocType")
            ltn_TeamDocType.Text = "Document Type"
            ltn_TeamDocType.Tag = "T6"

            Dim ltn_TeamProWiseCount As TreeNode = ltn_TeamMIS.Nodes.Add("TeamProWiseCount")
            ltn_TeamProWiseCount.Text = "Product Wise (Count)"
            ltn_TeamProWiseCount.Tag = "T7"

            Dim ltn_TeamProWiseValue As TreeNode = ltn_TeamMIS.Nodes.Add("TeamProWiseValue")
            ltn_TeamProWiseValue.Text = "Product Wise (Value)"
            ltn_TeamProWiseValue.Tag = "T8"

        Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Applies only the bold Tahoma header font that wp_AddTableStyle also sets. Column widths are
    ''' left untouched.
    ''' </summary>
    Private Sub wp_SetGirdInterface()
        Me.Cursor = Cursors.WaitCursor
        Try
            grdMIS.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)   'bold font
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Colours the form and its tsMIS tool strip from the shared gc_BackColor value, so the screen
    ''' matches the other forms that use it.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            'Set Background form color 
            Me.BackColor = gc_BackColor
            tsMIS.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the gs_DeleteProcdureMSG message, then builds a grouped "My MIS" tree. The root is
    ''' tagged M0, and bold group nodes for Lead, Followup and Closure have empty Tags. The report
    ''' leaves sit under those groups, with the Closure leaves tagged M100 to M103.
    ''' </summary>
    Private Sub wp_FillMyTV()
        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")
        Try
            Dim ltn_MyMIS As TreeNode = tvMIS.Nodes.Add("MyMIS")
            ltn_MyMIS.Text = "My MIS"
            ltn_MyMIS.Tag = "M0"
            ltn_MyMIS.NodeFont = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

            Dim ltn_ParentLead As TreeNode = ltn_MyMIS.Nodes.Add("Enquiry")
            ltn_ParentLead.Text = "Lead"
            ' Group nodes carry an empty Tag rather than a report code, so btnZoom passes an empty
            ' string to frmMISZoom if one of them is selected.
            ltn_ParentLead.Tag = ""
            ltn_ParentLead.NodeFont = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

            Dim ltn_MySOE As TreeNode = ltn_ParentLead.Nodes.Add("MySOE")
            ltn_MySOE.Text = "Source Wise"
            ltn_MySOE.Tag = "M1"

            Dim ltn_MyRWE As TreeNode = ltn_ParentLead.Nodes.Add("MyRWE")
            ltn_MyRWE.Text = "Region Wise"
            ltn_MyRWE.Tag = "M2"

            Dim ltn_MyCTW As TreeNode = ltn_ParentLead.Nodes.Add("MyCTW")
            ltn_MyCTW.Text = "Customer Type Wise"
            ltn_MyCTW.Tag = "M9"

            Dim ltn_MyProWiseCount As TreeNode = ltn_ParentLead.Nodes.Add("MyProWiseCount")
            ltn_MyProWiseCount.Text = "Product Wise (Count)"
            ltn_MyProWiseCount.Tag = "M7"

            Dim ltn_MyProWiseValue As TreeNode = ltn_ParentLead.Nodes.Add("MyProWiseValue")
            ltn_MyProWiseValue.Text = "Product Wise (Value)"
            ltn_MyProWiseValue.Tag = "M8"


            Dim ltn_ParentFollowup As TreeNode = ltn_MyMIS.Nodes.Add("Followup")
            ltn_ParentFollowup.Text = "Followup"
            ltn_ParentFollowup.Tag = ""
            ltn_ParentFollowup.NodeFont = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

            Dim ltn_MyFwpType As TreeNode = ltn_ParentFollowup.Nodes.Add("MyFwpType")
            ltn_MyFwpType.Text = "Type Wise"
            ltn_MyFwpType.Tag = "M5"


            Dim ltn_ParentClosure As TreeNode = ltn_MyMIS.Nodes.Add("Closure")
            ltn_ParentClosure.Text = "Closure"
            ltn_ParentClosure.Tag = ""
            ltn_ParentClosure.NodeFont = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)

            Dim ltn_Alls As TreeNode = ltn_ParentClosure.Nodes.Add("All")
            ltn_Alls.Text = "All"
            ltn_Alls.Tag = "M100"
            Dim ltn_Won As TreeNode = ltn_ParentClosure.Nodes.Add("Booked")
            ltn_Won.Text = "Won"
            ltn_Won.Tag = "M101"

            Dim ltn_Lost As TreeNode = ltn_ParentClosure.Nodes.Add("Lost")
            ltn_Lost.Text = "Lost"
            ltn_Lost.Tag = "M102"

            Dim ltn_Cancel As TreeNode = ltn_ParentClosure.Nodes.Add("Cancel")
            ltn_Cancel.Text = "Cancel"
            ltn_Cancel.Tag = "M103"

            ' The Attachment group and its M6 leaf are added only in edition 5 when
            ' wb_EnableAttachment is set; every other edition gets no Attachment branch.
            If lg_Edition = 5 Then
                If wb_EnableAttachment = True Then
                    Dim ltn_ParentAttechment As TreeNode = ltn_MyMIS.Nodes.Add("Attachment")
                    ltn_ParentAttechment.Text = "Attachment"
                    ltn_ParentAttechment.Tag = ""
                    ltn_ParentAttechment.NodeFont = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
                    Dim ltn_MyDocType As TreeNode = ltn_ParentAttechment.Nodes.Add("MyDocType")
                    ltn_MyDocType.Text = "Type Wise"
                    ltn_MyDocType.Tag = "M6"
                End If

            End If
            ' Expands the whole subtree of the first root node, so all groups and leaves are
            ' visible. That root is "My MIS" only if no other root was added before it.
            tvMIS.Nodes.Item(0).ExpandAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


End Class
