' Holds the lead follow-up form's search-list setup, its constructor, and the handlers behind its
' buttons, grids and context menus. The two search combos are filled from small in-memory tables
' that are sorted and then trimmed according to the edition in lg_Edition. The quotation grid is
' refilled for the current lead in wl_enqID, and clicking a row stores its quotation number in
' wl_QhID for the report preview. Other handlers pass work to helpers such as wp_AddAttachFile,
' wp_Retrieve and the follow-up detail routines, and reload the lead afterwards where needed. Most
' handlers switch to the wait cursor and report exceptions in a message box instead of rethrowing
' them.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Variables"

    Private dt_FollowUpDetail As New DataTable
    Private dt_FollowUpAttachment As New DataTable
    Private dt_FollowupLink As New DataTable
    Private dt_FollowupFTP As New DataTable
    Private dt_ProductDetail As New DataTable

    ''' <summary>
    ''' Reused by both quotation refresh handlers, which clear it and refill it with one row per
    ''' quotation of the current lead before binding it to grdQuotation.
    ''' </summary>
    Private odt_Quotation As New DataTable
    Private ll_RemindEnqID As Long = 0
    Private bl_ResetTimer As Boolean = False


    ''' <summary>
    ''' Builds the "search by text" choices as an ID and caption table, sorts it by caption, passes
    ''' the entries the current edition excludes to gp_RemoveRow_SearchCombo, and binds the result
    ''' to cboSearchText with nothing selected.
    ''' </summary>
    Private Sub wp_FillSearch_Text()

        'Purpose:   Fill Search By Text Combo Box
        'Modified:  25/01/2006

        Me.Cursor = Cursors.WaitCursor

        Dim odr_row As DataRow
        Dim odt_srch As New DataTable

        Try

            With odt_srch
                ' Columns are added without a DataType, so they default to String and the IDs are
                ' stored as text such as "4", not as numbers.
                .Columns.Add().ColumnName = "ID"
                .Columns.Add().ColumnName = "SearchByText"

                ' Each entry gets a fixed ID. The edition filter below refers to entries by these
                ' IDs, so an ID must stay the same when entries are renamed or added.
                odr_row = .NewRow
                odr_row("ID") = 0
                odr_row("SearchByText") = "(none)"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 1
                odr_row("SearchByText") = "Contact Person"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 2
                odr_row("SearchByText") = "Address"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 3
                odr_row("SearchByText") = "Telephone"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 4
                odr_row("SearchByText") = "Mobile"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 5
                odr_row("SearchByText") = "Email"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 6
                odr_row("SearchByText") = "Website"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 7
                odr_row("SearchByText") = "Reffered By"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 8
                odr_row("SearchByText") = "Notes"
                .Rows.Add(odr_row)
                odr_row = Nothing

                ' ToTable returns a new table whose rows are in the view's caption order. The ID
                ' column travels with each row, so IDs stop matching row positions once this line
                ' runs.
                .DefaultView.Sort = "SearchByText ASC"
                odt_srch = .DefaultView.ToTable

                ' Standard and Pro both pass IDs 4, 6 and 7. Enterprise passes none, and the
                ' editions not listed here (such as Advanced, Admin and Professional) match no
                ' case, so they also keep the full list.
                Select Case lg_Edition

                    Case glEdition.Enterprise
                        '(No Changes)

                    Case glEdition.Standard
                        '4(Mobile),6(WebSite),7(Reffered By)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 6)
                        gp_RemoveRow_SearchCombo(odt_srch, 7)

                    Case glEdition.Pro
                        '4(Mobile),6(WebSite),7(Reffered By)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 6)
                        gp_RemoveRow_SearchCombo(odt_srch, 7)

                End Select

            End With

            'Refresh Page
            cboSearchText.DataSource = odt_srch
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' Binding selects the first row by default; setting -1 leaves the combo blank until
            ' the user picks an entry.
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        ' Runs after the Try block in both outcomes, because the exception is handled inside it,
        ' so the cursor is restored even when filling fails.
        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Same pattern as wp_FillSearch_Text, but for cboSearchCombo. The filter here covers more
    ''' editions: Standard keeps only "(none)" (0) and "Source" (5); Pro also keeps "Customer" (1).
    ''' </summary>
    Private Sub wp_FillSearch_Combo()

        'Purpose  :   Set DataSource for Search Combo
        'Modified :   25/01/2006

        Me.Cursor = Cursors.WaitCursor

        Dim odr_row As DataRow
        Dim odt_srch As New DataTable

        Try

            With odt_srch
                .Columns.Add().ColumnName = "ID"
                .Columns.Add().ColumnName = "SearchByCombo"

                odr_row = .NewRow
                odr_row("ID") = 0
                odr_row("SearchByCombo") = "(none)"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 1
                odr_row("SearchByCombo") = "Customer"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 2
                odr_row("SearchByCombo") = "Customer Type"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 3
                odr_row("SearchByCombo") = "Region"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 4
                odr_row("SearchByCombo") = "Lead Type"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 5
                odr_row("SearchByCombo") = "Source"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 6
                odr_row("SearchByCombo") = "Priority"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 7
                odr_row("SearchByCombo") = "Stage"
                .Rows.Add(odr_row)
                odr_row = Nothing

                odr_row = .NewRow
                odr_row("ID") = 8
                odr_row("SearchByCombo") = "Assigned To"
                .Rows.Add(odr_row)
                odr_row = Nothing

                .DefaultView.Sort = "SearchByCombo ASC"
                odt_srch = .DefaultView.ToTable

                ' Worked case: in Advanced and Admin, IDs 4 and 8 are passed, which leaves seven
                ' of the nine entries. Professional passes only 8, which leaves eight. Enterprise
                ' passes nothing.
                Select Case lg_Edition

                    Case glEdition.Enterprise
                        '(No Changes)

                    Case glEdition.Standard
                        '1(Customer),2(CustomerType),3(Region),4(LeadType),
                        '6(Priority),7(Stage),8(Assigned To)
                        gp_RemoveRow_SearchCombo(odt_srch, 1)
                        gp_RemoveRow_SearchCombo(odt_srch, 2)
                        gp_RemoveRow_SearchCombo(odt_srch, 3)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 6)
                        gp_RemoveRow_SearchCombo(odt_srch, 7)
                        gp_RemoveRow_SearchCombo(odt_srch, 8)

                    Case glEdition.Pro
                        '2(CustomerType),3(Region),4(LeadType),6(Priority),7(Stage),8(Assigned To)
                        gp_RemoveRow_SearchCombo(odt_srch, 2)
                        gp_RemoveRow_SearchCombo(odt_srch, 3)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 6)
                        gp_RemoveRow_SearchCombo(odt_srch, 7)
                        gp_RemoveRow_SearchCombo(odt_srch, 8)

                    Case glEdition.Advanced
                        '4(LeadType),8(Assigned To)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 8)

                    Case glEdition.Admin
                        '4(LeadType),8(Assigned To)
                        gp_RemoveRow_SearchCombo(odt_srch, 4)
                        gp_RemoveRow_SearchCombo(odt_srch, 8)

                    Case glEdition.Professional
                        gp_RemoveRow_SearchCombo(odt_srch, 8)

                End Select

            End With

            'Refresh Page
            cboSearchCombo.DataSource = odt_srch
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Methods"

#Region "Functionalities"

    ''' <summary>
    ''' Raises wb_IsFTP before calling wp_AddAttachFile so the helper runs with the flag already
    ''' set. The lead is then reloaded through wp_Retrieve, but only when one is loaded (wl_enqID
    ''' &gt; 0).
    ''' </summary>
    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Purpose    : Add an FTP attachment and refresh the lead
        'Modified   : 25/01/2006

        Try

            wb_IsFTP = True

            Call wp_AddAttachFile()

            If wl_enqID > 0 Then
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Menu-item version of the FTP add action; its steps and ordering are the same as
    ''' btnAddFTP_Click.
    ''' </summary>
    Private Sub tsmiAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddFile.Click

        'Purpose    : Add an FTP attachment and refresh the lead
        'Modified   : 25/01/2006

        Try

            wb_IsFTP = True

            Call wp_AddAttachFile()

            If wl_enqID > 0 Then
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Context-menu version of the same FTP add action, with the same flag, add and reload
    ''' sequence.
    ''' </summary>
    Private Sub tsmAddFTPFile_contextmenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAddFTPFile_contextmenu.Click

        'Purpose    : Add an FTP attachment and refresh the lead
        'Modified   : 25/01/2006

        Try

            wb_IsFTP = True

            Call wp_AddAttachFile()

            If wl_enqID > 0 Then
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    Private Sub btnAddQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads the quotations of the current lead. The query aliases qhID as "Quotation No" and
    ''' returns it in the first column, which is the column grdQuotation_CellClick reads back.
    ''' </summary>
    Private Sub btnRefreshQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ls_sql As String

        Try

            ' Clearing first stops a second refresh from appending the same quotations again to
            ' the shared table.
            odt_Quotation.Clear()

            ' The lead ID is added straight into the WHERE clause. When no lead is loaded wl_enqID
            ' is 0, so the query asks for quotations with enqID = 0.
            ls_sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], " & _
                    "QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader " & _
                    "WHERE QuotationHeader.enqID = " & wl_enqID

            Call clsDataStore.Access.FillStatement(ls_sql, odt_Quotation)

            grdQuotation.DataSource = odt_Quotation

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the report preview only when a quotation number has been stored by a grid click.
    ''' Otherwise it warns the user and does nothing more.
    ''' </summary>
    Private Sub btnViewQuotation_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        'Purpose    : To Print Quotation
        'Modified   : 30/01/2006

        Me.Cursor = Cursors.WaitCursor

        Try

            If wl_QhID > 0 Then
                Call wp_GetReport()
            Else
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Opens frmReport modally for the quotation in wl_QhID. The report file is chosen from the
    ''' edition and licence type, the company details are copied in, and the report is filtered to
    ''' that single quotation.
    ''' </summary>
    Private Sub wp_GetReport()

        'Purpose: Preview Quotation selected in the grid
        'Modified: 02/09/2005

        Me.Cursor = Cursors.WaitCursor

        Dim frmRpt As New frmReport

        Try
            frmRpt.Title = "Quotation"

            ' Pro and Advanced choose an SQL or Access report depending on whether lg_LicenseType
            ' is 3. Professional always uses the SQL report. Other editions get no ReportName from
            ' this method.
            Select Case lg_Edition

                Case glEdition.Pro
                    If lg_LicenseType = 3 Then
                        frmRpt.ReportName = "Quote_Std_SQL.rpt"
                    Else
                        frmRpt.ReportName = "Quote_Std_Access.rpt"
                    End If

                Case glEdition.Advanced
                    If lg_LicenseType = 3 Then
                        frmRpt.ReportName = "Quote_Pro_SQL.rpt"
                    Else
                        frmRpt.ReportName = "Quote_Pro_Access.rpt"
                    End If

                Case glEdition.Professional
                    frmRpt.ReportName = "Quote_Ent_SQL.rpt"

            End Select

            frmRpt.pRtName = pRtName
            frmRpt.pRtAddress = pRtAddress
            frmRpt.pRtContact = pRtContact
            frmRpt.pRtTaxNo = pRtTaxNo

            ' With wl_QhID = 42 this becomes the formula "{QuotationHeader.qhId}=42", so the
            ' report shows only that quotation header.
            frmRpt.SelectionFormula = "{QuotationHeader.qhId}" & "=" & wl_QhID

            frmRpt.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            ' The report form is disposed in Finally, so it is released whether ShowDialog returns
            ' normally or throws.
            frmRpt.Dispose()
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Records which quotation the view actions should use. It takes column 0 (the "Quotation No"
    ''' alias of qhID) from the row under the current cell.
    ''' </summary>
    Private Sub grdQuotation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick

        'Purpose    : store Quotation ID for editing
        'Modified   : 25/01/2006

        Try

            ' The RowCount test keeps a click on an empty grid from reading a row that does not
            ' exist.
            If grdQuotation.RowCount > 0 Then
                wl_QhID = grdQuotation(0, grdQuotation.CurrentRow.Index).Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "Followup"

    ''' <summary>
    ''' Adding is left entirely to wp_AddFollowupDetail; this handler only supplies the wait cursor
    ''' and error message box.
    ''' </summary>
    Private Sub btnFollowupAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFollowupAdd.Click

        'Purpose    : Check Edit flag and Add FollowUp
        'Modified   : 25/01/2006

        Me.Cursor = Cursors.WaitCursor

        Try

            Call wp_AddFollowupDetail()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Removes the lead with this ID from the shared follow-up table and resets the form to its
    ''' no-lead state. It returns early, leaving everything unchanged, when the ID is not in the
    ''' table.
    ''' </summary>
    Public Sub wp_RemoveRow(ByVal enqID As Long)

        'Purpose    : To remove the row
        'Modified   : 26/01/2006

        Me.Cursor = Cursors.WaitCursor

        ' Rows.Find searches by the table's primary key, so dt_followup must have one. When no row
        ' matches, orow is Nothing, IndexOf then returns -1, and the check below ends the method.
        Dim orow As DataRow = ObjectForm.dt_followup.Rows.Find(enqID)

        Dim lIndex As Long

        lIndex = ObjectForm.dt_followup.Rows.IndexOf(orow)
        If lIndex = -1 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' Delete marks the row as deleted, and deleted rows drop out of the bound grid view.
        orow.Delete()

        grdEnquiry.DataSource = ObjectForm.dt_followup

        Call grdEnquiry.ClearSelection()
        wp_Clear()

        ' Resetting the lead ID means the other handlers, which test wl_enqID > 0 or = 0, treat
        ' the form as having no lead selected.
        wl_enqID = 0

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

    Private Sub btnFollowUpEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFollowUpEdit.Click

        'Purpose: Edit FollowUp 
        'Modified: 25/01/2006

        Me.Cursor = Cursors.WaitCursor

        Try

            Call wp_EditFollowupDetail()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Deletion goes ahead only when wf_Isvalid returns True and the user answers Yes. Any other
    ''' answer leaves the follow-up unchanged.
    ''' </summary>
    Private Sub btnFollowUpDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFollowUpDelete.Click

        'Purpose: delete the Followup
        'Created: 08/07/2005

        Me.Cursor = Cursors.WaitCursor

        Try

            If wf_Isvalid() = True Then
                If MessageBox.Show("Do you wish to delete selected Followup ?", "Delete Followup", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call wp_DeleteFollowupDetail()

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' InitializeComponent has to run first because it creates the toolbar and context menus that
    ''' the next lines give the shared ClsToolbarRenderer look.
    ''' </summary>
    Public Sub New()

        'Modified: 04/02/2006
        'Reviewed: 17/02/2006

        InitializeComponent()
        Me.TlStrip.Renderer = New ClsToolbarRenderer
        Me.cmsQuotation.Renderer = New ClsToolbarRenderer
        Me.contextFollowupMenu.Renderer = New ClsToolbarRenderer
        Me.ContextMenuFollowupDetail.Renderer = New ClsToolbarRenderer
        Me.ContextMenuAttachment.Renderer = New ClsToolbarRenderer
        Me.cmsFTP.Renderer = New ClsToolbarRenderer
        Me.cmsShowFupDetails.Renderer = New ClsToolbarRenderer
        Me.cmsDateFilter.Renderer = New ClsToolbarRenderer
        Me.cmsQuickDateQ.Renderer = New ClsToolbarRenderer
    End Sub


    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click

        'Purpose: to show and  hide the Search Panel

        Try
            Call wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the floating search panel. Opening it places it near the right end of the toolbar,
    ''' focuses the name search box and hides the custom search group; closing it puts focus back on
    ''' the lead name field.
    ''' </summary>
    Private Sub wp_ShowSearch()

        'Purpose: to show the search panel

        Try

            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                ' The panel is placed 600 pixels left of the toolbar's right edge and 10 below its
                ' top. For example, Right = 1000 and Top = 0 give the location (400, 10).
                SearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)

                txtSName.Focus()
                uegbCustomSearch.Visible = False
            Else
                SearchBox.Visible = False
                txtEnqName.Focus()
            End If


            ' Scrolls the form back to the top so the panel, which is placed relative to the
            ' toolbar, is in view.
            Me.VerticalScroll.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Saves where inside the search panel the left button went down. SearchBox_MouseMove uses this
    ''' grab point to drag the panel.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown

        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove

        Try
            If e.Button = MouseButtons.Left Then
                ' Moves the panel by how far the pointer has moved from the grab point. A grab at
                ' (20, 5) followed by a move to (30, 8) shifts the panel by (10, 3), which puts
                ' the pointer back at the same spot inside the panel.
                SearchBox.Location += (e.Location - ll_mloc)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "Quotation Related"

    ''' <summary>
    ''' Drops the quotation menu down from the button, offset 10 by 15 pixels from its top-left
    ''' corner.
    ''' </summary>
    Private Sub btnmnuQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuQuotation.Click

        'Modified: 27/01/2006

        'Reviewed: 08/02/2006 

        cmsQuotation.Show(btnmnuQuotation, 10, 15)

    End Sub

    ''' <summary>
    ''' Keeps a single "My" quotation window in ObjectForm.ObjfrmMy_Quotation. The first click
    ''' creates it as an MDI child of ow_Main; later clicks bring the existing one forward and
    ''' maximise it.
    ''' </summary>
    Private Sub tsmQuoAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuoAdd.Click

        'Purpose: Creating object for "Add Quotation"
        'Modified: 27/01/2006
        'Reviewed: 08/02/2006

        Try
            If IsNothing(ObjectForm.ObjfrmMy_Quotation) Then
                ObjectForm.ObjfrmMy_Quotation = New frmQuotation

                ObjectForm.ObjfrmMy_Quotation.MdiParent = ow_Main

                ObjectForm.ObjfrmMy_Quotation.CallingMenu = frmQuotation.CallingMenuList.My

                ObjectForm.ObjfrmMy_Quotation.Show()
            Else
                ObjectForm.ObjfrmMy_Quotation.Focus()
                ObjectForm.ObjfrmMy_Quotation.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Menu version of the quotation view. When no quotation has been picked it also sets an error
    ''' marker on grdQuotation along with the warning.
    ''' </summary>
    Private Sub tsmQuoView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuoView.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If wl_QhID > 0 Then
                Call wp_GetReport()
            Else
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                ErrFollowUp.SetError(grdQuotation, "Please select the Quotation File to view")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Context-menu refresh of the quotation grid. Like the button version, it clears odt_Quotation
    ''' and reloads it for wl_enqID, so an unselected lead gives the enqID = 0 query.
    ''' </summary>
    Private Sub tsmQuoRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuoRefresh.Click

        'Purpose: Refresh Quotation Grid
        'Modified: 27/01/2006
        'Reviewed: 08/02/2006

        Dim ls_sql As String

        Try

            odt_Quotation.Clear()

            ls_sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], " & _
                    "QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader " & _
                    "WHERE QuotationHeader.enqID = " & wl_enqID

            Call clsDataStore.Access.FillStatement(ls_sql, odt_Quotation)

            grdQuotation.DataSource = odt_Quotation

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' A right-click opens the quotation menu at the pointer. The event's X and Y are relative to
    ''' the grid, which is the control passed to Show.
    ''' </summary>
    Private Sub grdQuotation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdQuotation.MouseDown

        Dim l_Point As Point
        l_Point = New Point

        Me.Cursor = Cursors.WaitCursor

        Try
            If e.Button = MouseButtons.Right Then
                l_Point.X = e.X
                l_Point.Y = e.Y
                cmsQuotation.Show(grdQuotation, l_Point)
                l_Point = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Followup detail related"

    ''' <summary>
    ''' Opens the follow-up detail menu under its toolbar button, using the same 10 by 15 offset as
    ''' the other menu buttons.
    ''' </summary>
    Private Sub btnmnuFupDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmnuFupDetails.Click

        ContextMenuFollowupDetail.Show(btnmnuFupDetails, 10, 15)

    End Sub

    ''' <summary>
    ''' A right-click on the follow-up grid opens the follow-up detail menu at the pointer, in the
    ''' grid's own coordinates.
    ''' </summary>
    Private Sub grdFollowUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFollowUp.MouseDown

        Dim l_Point As Point
        l_Point = New Point

        Me.Cursor = Cursors.WaitCursor

        Try
            If e.Button = MouseButtons.Right Then
                l_Point.X = e.X
                l_Point.Y = e.Y
                ContextMenuFollowupDetail.Show(grdFollowUp, l_Point)
                l_Point = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Attachments Related"

    ''' <summary>
    ''' Opens the attachment menu under its button, using the same offset as the other menu buttons.
    ''' </summary>
    Private Sub btnmnuFupAttachment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmnuFupAttachment.Click

        ContextMenuAttachment.Show(btnmnuFupAttachment, 10, 15)

    End Sub

    ''' <summary>
    ''' A right-click on the attachment grid opens the attachment menu at the pointer, in the grid's
    ''' own coordinates.
    ''' </summary>
    Private Sub grdAttachment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAttachment.MouseDown

        Dim l_Point As Point
        l_Point = New Point

        Me.Cursor = Cursors.WaitCursor

        Try
            If e.Button = MouseButtons.Right Then
                l_Point.X = e.X
                l_Point.Y = e.Y
                ContextMenuAttachment.Show(grdAttachment, l_Point)
                l_Point = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Followup attachment related"

    ''' <summary>
    ''' Needs a loaded lead. With wl_enqID = 0 it warns, marks grdEnquiry with an error and returns;
    ''' otherwise it opens frmChangeEnquiryType modally for that lead ID.
    ''' </summary>
    Private Sub tsmiChangeEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiChangeEnquiryType.Click

        'Purpose: change enquiry type

        Try

            If IsNothing(wl_enqID) = True Or wl_enqID = 0 Then
                MsgBox("Please select an Lead ! ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                ErrFollowUp.SetError(grdEnquiry, "Please select an Lead")
                Exit Sub
            End If

            Dim ofrmChangeEnquiryType As New frmChangeEnquiryType

            ofrmChangeEnquiryType.EnquiryID = wl_enqID

            ofrmChangeEnquiryType.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

#End Region

End Class
