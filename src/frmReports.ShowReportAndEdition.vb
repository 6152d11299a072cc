' Builds the report tree, adjusts toolbar items to the edition number in lg_Edition, and sets the
' caption and icon according to which menu (CallingFrm) opened the form. It also applies export
' rights and runs the report-display sequence. The selected node's Tag is the key that the display
' and formatting routines switch on. pFormatTimeColumns is shared state:
' wp_SetTime_FormattingColumns writes it and wp_FormatTimeColumn reads it, so the setter must run
' first. Each routine catches its own exceptions and shows them in a critical message box instead
' of passing them to the caller.
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a fixed two-branch tree under an "EQMS" root, Masters and Enquiry, and gives each node
    ''' a numeric Tag that later code switches on. Some nodes depend on lg_Edition: Customer is left
    ''' out for editions 1 and 3, Team and Pending For Followup are left out for edition 1, Tax and
    ''' Quotation appear only for 3, 4, 5 and 7, and Attachment appears only for 4, 5 and 7. For
    ''' example, edition 1 gets just Parameter, Product and Employee under Masters. Tags follow no
    ''' tree order; Tax is tagged 16 but sits after Team, which is tagged 6.
    ''' </summary>
    Private Sub wp_CreateTreeViewReports()
        Try
            Dim tnMain As TreeNode
            Dim tnMaster As TreeNode
            Dim tnEnquiry As TreeNode
            Dim tnCustomer As TreeNode
            Dim tnEmployee As TreeNode
            Dim tnProduct As TreeNode
            Dim tnEnquiryList As TreeNode
            Dim tnProfile As TreeNode
            Dim tnFollowUp As TreeNode
            Dim tnStatus As TreeNode
            Dim tnOrderPayment As TreeNode
            Dim tnAttachment As TreeNode
            Dim tnEnquiryProduct As TreeNode
            Dim tnTeam As TreeNode
            Dim tnPendingForFollowup As TreeNode
            Dim tnTax As TreeNode
            Dim tnEnquiryQutaion As TreeNode

            ' Nodes.Add uses the string as the node's key and initial text; the Text assignment
            ' then replaces the visible caption, so the key and caption can differ, as with "Order
            ' Payment" shown as "Product Closure".
            tnMain = tvReports.Nodes.Add("Main")
            tnMain.Text = "EQMS"
            tnMain.Tag = 0

            tnMaster = New TreeNode
            tnMaster = tnMain.Nodes.Add("Master")
            tnMaster.Text = "Masters"
            tnMaster.Tag = 1

            tnProfile = New TreeNode
            tnProfile = tnMaster.Nodes.Add("Parameter")
            tnProfile.Text = "Parameter"
            tnProfile.Tag = 2

            tnProduct = New TreeNode
            tnProduct = tnMaster.Nodes.Add("Product")
            tnProduct.Text = "Product"
            tnProduct.Tag = 3

            Select Case lg_Edition
                Case 1, 3

                Case Else
                    tnCustomer = New TreeNode
                    tnCustomer = tnMaster.Nodes.Add("Customer")
                    tnCustomer.Text = "Customer"
                    tnCustomer.Tag = 4

            End Select


            tnEmployee = New TreeNode
            tnEmployee = tnMaster.Nodes.Add("Employee")
            tnEmployee.Text = "Employee"
            tnEmployee.Tag = 5

            Select Case lg_Edition
                Case 1

                Case Else
                    ' For Team Master
                    tnTeam = New TreeNode
                    tnTeam = tnMaster.Nodes.Add("Team")
                    tnTeam.Text = "Team"
                    tnTeam.Tag = 6
            End Select

            Select Case lg_Edition
                Case 3, 4, 5, 7
                    tnTax = New TreeNode
                    tnTax = tnMaster.Nodes.Add("Tax")
                    tnTax.Text = "Tax"
                    tnTax.Tag = 16

            End Select

            tnEnquiry = New TreeNode
            tnEnquiry = tnMain.Nodes.Add("Enquiry")
            tnEnquiry.Text = "Enquiry"
            tnEnquiry.Tag = 7

            tnEnquiryList = New TreeNode
            tnEnquiryList = tnEnquiry.Nodes.Add("Enquiry List")
            tnEnquiryList.Text = "Enquiry List"
            tnEnquiryList.Tag = 8

            tnFollowUp = New TreeNode
            tnFollowUp = tnEnquiry.Nodes.Add("FollowUp")
            tnFollowUp.Text = "Follow Up"
            tnFollowUp.Tag = 9

            Select Case lg_Edition
                Case 1

                Case Else
                    'Pending For Followup Report
                    tnPendingForFollowup = New TreeNode
                    tnPendingForFollowup = tnEnquiry.Nodes.Add("PendingForFollowup")
                    tnPendingForFollowup.Text = "Pending For Followup"
                    tnPendingForFollowup.Tag = 15
            End Select

            tnStatus = New TreeNode
            tnStatus = tnEnquiry.Nodes.Add("Status")
            tnStatus.Text = "Status"
            tnStatus.Tag = 10

            tnOrderPayment = New TreeNode
            tnOrderPayment = tnEnquiry.Nodes.Add("Order Payment")
            tnOrderPayment.Text = "Product Closure"
            tnOrderPayment.Tag = 11

            ' This uses the non-short-circuit Or, but the effect is the same as a Case 4, 5, 7
            ' test.
            If lg_Edition = 5 Or lg_Edition = 4 Or lg_Edition = 7 Then
                tnAttachment = New TreeNode
                tnAttachment = tnEnquiry.Nodes.Add("Attachment")
                tnAttachment.Text = "Attachment"
                tnAttachment.Tag = 12
            End If

            tnEnquiryProduct = New TreeNode
            tnEnquiryProduct = tnEnquiry.Nodes.Add("Product Enquiry")
            tnEnquiryProduct.Text = "Product Enquiry"
            tnEnquiryProduct.Tag = 14

            Select Case lg_Edition
                Case 3, 4, 5, 7
                    tnEnquiryQutaion = New TreeNode
                    tnEnquiryQutaion = tnEnquiry.Nodes.Add("Enquiry Quotation")
                    tnEnquiryQutaion.Text = "Quotation"
                    tnEnquiryQutaion.Tag = 17

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file with whatever program the shell associates with its extension, in a maximised
    ''' window. Disposing the Process object releases only this form's handle, and the launched
    ''' program keeps running. A missing file or a file type with no associated program raises an
    ''' exception, which is reported in the message box.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim proc As New System.Diagnostics.Process
            Dim si As New ProcessStartInfo(File)
            si.UseShellExecute = True
            si.WindowStyle = ProcessWindowStyle.Maximized
            proc.StartInfo = si
            proc.Start()
            proc.Dispose()
            si = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns at once when the profile ID is -1, which leaves the export button in whatever state
    ''' it already had. Otherwise each calling menu is mapped to its own module number for the
    ''' rights check; a CallingFrm value outside the five cases skips the check, and bw_Export keeps
    ''' its earlier value.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        'Description	: Sub Is Used to Check the Menu Reports Access Rights When form load
        'Date			: 26 Sep 2007
        Try

            If ObjectForm.gl_ProfileID = -1 Then Exit Sub

            Select Case CallingFrm
                Case "My" : wf_CheckModuleRights(26, bw_Export)
                Case "Coordinator" : wf_CheckModuleRights(74, bw_Export)
                Case "Team" : wf_CheckModuleRights(50, bw_Export)
                Case "Adhoc" : wf_CheckModuleRights(77, bw_Export)
                Case "Organization" : wf_CheckModuleRights(25, bw_Export)
            End Select

            ' The window caption is set to the same text for every caller; the caller-specific
            ' title is shown in tsptitle by wp_SetIcon.
            Me.Text = "Organization Report"
            ' The export button's Enabled state simply mirrors bw_Export after the rights check.
            If bw_Export = False Then tsbExportToExcel.Enabled = False _
            Else If bw_Export = True Then tsbExportToExcel.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless a tree node is selected. While the report is being rebuilt, header
    ''' clicks are set to ExternalSortSingle, where the grid shows sort indicators but does not
    ''' reorder rows itself. The order of the calls below matters: the later steps work on the
    ''' columns and rows that wp_Query has loaded.
    ''' </summary>
    Private Sub wp_ShowReport()
        Me.Cursor = Cursors.WaitCursor
        Try
            If tvReports.SelectedNode IsNot Nothing Then
                ultragrdReports.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.ExternalSortSingle
                wp_Query()
                wp_HideGridColumn()
                wp_SetTitle()
                wp_SetFilterTitle()
                wp_set_Grid_FormattingColumns()
                ultragrdReports.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
            End If
        Catch ex As Exception
            ' Restoring SortSingle here as well keeps a failed query from leaving the grid in
            ' external-sort mode.
            ultragrdReports.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset outside the Try, so it returns to normal whether or not the report
        ' failed.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only the tags 1304 and 100702 widen the "Terms" column to 550 pixels. Nodes built by
    ''' wp_CreateTreeViewReports carry tags 0 to 17 and pass through unchanged. If the grid has no
    ''' "Terms" column, or no node is selected, the exception is caught and shown.
    ''' </summary>
    Private Sub wp_set_Grid_FormattingColumns()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tvReports.SelectedNode.Tag
                Case 1304
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Terms").Width = 550
                Case 100702
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Terms").Width = 550
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads pFormatTimeColumns as a comma-separated list of 1-based column positions and gives
    ''' each matching column of the first band the .NET "t" format, the short time pattern. For
    ''' example, "3,20" formats the columns at zero-based indexes 2 and 19.
    ''' </summary>
    Private Sub wp_FormatTimeColumn()
        Try
            Dim arr As Object = Me.pFormatTimeColumns
            Dim arrColumn() As String
            Dim wl_col_idx As Integer = 0
            Dim wl_val As Integer = 0
            ' An empty setting means the current report has no time columns, so no formatting is
            ' applied.
            If arr = "" Then Exit Sub
            arrColumn = Split(arr, ",")
            For wl_col_idx = 0 To arrColumn.Length - 1
                ' Val returns 0 for a non-numeric entry, giving index -1. That raises an
                ' exception, and the remaining columns in the list are then not formatted.
                wl_val = Val(arrColumn(wl_col_idx)) - 1
                ultragrdReports.DisplayLayout.Bands(0).Columns(wl_val).Format = "t"
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Decides which grid columns of the selected report hold time values, based on both the node
    ''' Tag and the edition. It must run before wp_FormatTimeColumn, which consumes the result.
    ''' </summary>
    Private Sub wp_SetTime_FormattingColumns()
        Try
            Dim lg_TagId As String = Me.tvReports.SelectedNode.Tag

            ' Clearing the value first stops the previous report's column list from being applied
            ' to a report that has no time columns.
            pFormatTimeColumns = ""
            ' Editions 4, 7 and 5 usually share the same columns, but not always. For tag 1202,
            ' edition 5 gives "3,19" while 4 and 7 give only "19". Tags 1203, 1401 and 1402 set
            ' columns only for edition 5. Any edition or tag not listed keeps the empty string.
            Select Case lg_TagId
                Case 1101
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "3,20"

                        Case 5
                            pFormatTimeColumns = "3,20"
                    End Select

                Case 1102
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "3,20"

                        Case 5
                            pFormatTimeColumns = "3,20"
                    End Select

                Case 1104
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "3"

                        Case 5
                            pFormatTimeColumns = "3"
                    End Select

                Case 1201
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "11,15"

                        Case 5
                            pFormatTimeColumns = "11,15"
                    End Select

                Case 1202
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "19"

                        Case 5
                            pFormatTimeColumns = "3,19"
                    End Select

                Case 1203
                    If lg_Edition = 5 Then pFormatTimeColumns = "3,19"

                Case 1501
                    Select Case lg_Edition
                        Case 4, 7

                            pFormatTimeColumns = "3"
                        Case 5
                            pFormatTimeColumns = "3"
                    End Select
                Case 150301
                    Select Case lg_Edition
                        Case 4, 7
                            pFormatTimeColumns = "3"

                        Case 5
                            pFormatTimeColumns = "3"
                    End Select

                Case 1401
                    Select Case lg_Edition
                        Case 5
                            pFormatTimeColumns = "3,20"
                    End Select

                Case 1402
                    Select Case lg_Edition
                        Case 5
                            pFormatTimeColumns = "3,20"
                    End Select

            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This routine never sets the wait cursor, but it still resets the cursor to the arrow on
        ' exit.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fills the From and To pickers with the first and last dates of the current month as computed
    ''' by clsApp.DatePeriod.Current.Month, which receives the two local variables and returns the
    ''' dates through them.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dtFromDate As Date
            Dim dtToDate As Date

            clsApp.DatePeriod.Current.Month(dtFromDate, dtToDate)

            Me.dtpFromDate.Value = dtFromDate
            Me.dtpToDate.Value = dtToDate

            ' Checking both pickers marks the date range as active, because a picker with a
            ' checkbox can otherwise be left unchecked.
            Me.dtpFromDate.Checked = True
            Me.dtpToDate.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Chooses the icon, tooltip and two-line title for the calling menu. Edition 5 distinguishes
    ''' all five callers; other editions distinguish only "My" from everything else. The ID fields
    ''' decide whether the title names a team, an employee or everything. When no condition matches,
    ''' tsptitle keeps its previous text.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case Me.CallingFrm
                    Case "My"
                        Me.tspIcon.Image = My.Resources.MyMenu2018
                        Me.tspIcon.ToolTipText = "My"
                        Me.tsptitle.Text = "My Smart Report" & vbNewLine & ws_Title_empName & " (" + ws_Title_TeamName + ")"
                    Case "Coordinator"
                        Me.tspIcon.Image = My.Resources.Coordinator2022
                        Me.tspIcon.ToolTipText = "Coordinator"
                        Me.tsptitle.Text = "Coordinator Smart Report" & vbNewLine & ws_Title_empName & " (" + ws_Title_TeamName + ")"
                    Case "Team"

                        Me.tspIcon.Image = My.Resources.Team2022
                        Me.tspIcon.ToolTipText = "Team"
                        ' Both Ifs run in turn, so when both a team and an employee are set, the
                        ' employee form of the title wins. For example, TeamID 3 with empID 8
                        ' shows the employee name with the team in brackets.
                        If wl_Title_TeamID <> 0 Then Me.tsptitle.Text = "Team Smart Report" & vbNewLine & ws_Title_TeamName + " (All Employees)"
                        If wl_Title_empID <> 0 Then
                            Me.tsptitle.Text = "Team Smart Report" & vbNewLine & ws_Title_empName & " (" + ws_Title_TeamName + ")"
                        End If

                    Case "Adhoc"
                        Me.tspIcon.Image = My.Resources.Adhoc2022
                        Me.tspIcon.ToolTipText = "Adhoc"
                        If wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            Me.tsptitle.Text = "Adhoc Smart Report" & vbNewLine & ws_Title_TeamName + " (All Employees)"
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID <> 0 Then
                            Me.tsptitle.Text = "Adhoc Smart Report" & vbNewLine & ws_Title_empName & " (" + ws_Title_TeamName + ")"
                        End If


                        ' This check runs after the If block above and covers the case where only
                        ' an employee is set, showing the name without a team. When both IDs are
                        ' 0, no Adhoc title is set.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            Me.tsptitle.Text = "Adhoc Smart Report" & vbNewLine & ws_Title_empName
                        End If

                    Case "Organization"
                        Me.tspIcon.Image = My.Resources.OrgMenu2018a
                        Me.tspIcon.ToolTipText = "Organization"
                        ' -1 in both IDs means the whole organisation. A team of -1 combined with
                        ' a real employee matches none of the branches and leaves the title
                        ' unchanged.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            Me.tsptitle.Text = "Organization Smart Report" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            Me.tsptitle.Text = "Organization Smart Report" & vbNewLine & ws_Title_TeamName + " (All Employees)"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            Me.tsptitle.Text = "Organization Smart Report" & vbNewLine & ws_Title_empName & " (" + ws_Title_TeamName + ")"
                        End If
                End Select

            Else

                Select Case Me.CallingFrm
                    Case "My"
                        Me.tspIcon.Image = My.Resources.MyMenu2018
                        Me.tspIcon.ToolTipText = "My"
                        ' For editions other than 5, an employee ID of -1 under "My" leaves the
                        ' title untouched.
                        If wl_Title_empID > -1 Then
                            Me.tsptitle.Text = "My Smart Report" & vbNewLine & ws_Title_empName
                        End If
                    Case Else
                        Me.tspIcon.Image = My.Resources.OrgMenu2018a
                        Me.tspIcon.ToolTipText = "Organization"
                        If wl_Title_empID = -1 Then
                            Me.tsptitle.Text = "Organization Smart Report" & vbNewLine & " - ALL - "
                        Else
                            Me.tsptitle.Text = "Organization Smart Report" & vbNewLine & ws_Title_empName
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows or hides toolbar features by edition. Editions 1 and 2 hide the field chooser, the
    ''' period shortcuts, grouping and zoom. Edition 3 keeps "current period" visible but removes
    ''' the Excel drop-down options Open and Save As. Editions 4 and 7 hide only the financial year
    ''' menu and zoom. Edition values not listed here leave the toolbar as designed.
    ''' </summary>
    Private Sub wp_SetEdition()
        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case lg_Edition

                Case 1
                    Me.tsbFieldChooser.Visible = False
                    tsmiGroup.Visible = False
                    Me.tsmiPrevious.Visible = False
                    Me.tsmiCurrent.Visible = False
                    Me.tsmiNext.Visible = False
                    Me.tsmiFinancialYear.Visible = False
                    tsbZoom.Visible = False

                Case 2
                    Me.tsbFieldChooser.Visible = False
                    Me.tsmiPrevious.Visible = False
                    Me.tsmiNext.Visible = False
                    Me.tsmiCurrent.Visible = False
                    Me.tsmiFinancialYear.Visible = False
                    tsmiGroup.Visible = False
                    tsbZoom.Visible = False

                Case 3
                    Me.tsbFieldChooser.Visible = False
                    Me.tsmiPrevious.Visible = False
                    Me.tsmiNext.Visible = False
                    Me.tsmiFinancialYear.Visible = False
                    tsmiGroup.Visible = False
                    tsbZoom.Visible = False
                    tsbExportToExcel.ShowDropDownArrow = False
                    tsmiOpen.Visible = False
                    tsmiSaveAs.Visible = False

                Case 5
                    Me.tsmiFinancialYear.Visible = True
                    ' In edition 5 the financial year menu is always visible, but it and its
                    ' Current, Next and Previous items are enabled only when the FinancialYear
                    ' object reports IsEnable.
                    With New clsApp.DatePeriod.FinancialYear
                        If .IsEnable = True Then
                            Me.tsmiFinancialYear.Enabled = True
                            Me.tsmiFinanCureent.Enabled = True
                            Me.tsmiFinanNext.Enabled = True
                            Me.tsmiFinanPrevious.Enabled = True
                        Else
                            Me.tsmiFinancialYear.Enabled = False
                            Me.tsmiFinanCureent.Enabled = False
                            Me.tsmiFinanNext.Enabled = False
                            Me.tsmiFinanPrevious.Enabled = False
                        End If
                    End With

                Case 7, 4
                    tsmiFinancialYear.Visible = False
                    tsbZoom.Visible = False

            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
