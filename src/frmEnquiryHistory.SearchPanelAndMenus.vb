' Sets up the headers and column visibility of the reassignment and order-product grids, and shows
' or hides the follow-up grid's extra detail columns. It also runs a floating search panel that
' can be dragged, and enables that panel's value controls to match the chosen search field.
' Context menus for the attachment, quotation and FTP grids open from toolbar buttons or on a
' right-click, and their view actions run only when the grid has rows or a quotation id is set.
' Several methods switch columns on lg_Edition, and ll_mloc carries the mouse-down point from one
' mouse event to the next. Most handlers show a wait cursor while they run and report any
' exception in a message box titled "QuotationTracker".
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel
Imports Infragistics.Win
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO


Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    Dim dt_ProductDetail As New DataTable
    Dim dt_FollowUpAttachment As New DataTable
    Dim dt_FollowupLink As New DataTable
    Dim dt_OrderProductDetail As New DataTable
    Dim dt_FollowupDetails As New DataTable
    Dim dt_FollowupFTP As New DataTable
    Dim odt_Quotation As New DataTable
    Dim odt_ReAssign As New DataTable
    Dim wodt_LeadContacts As New DataTable
    ''' <summary>
    ''' Point inside the search panel, in the panel's own coordinates, where the left button was
    ''' last pressed; the MouseMove handler uses it as the fixed grab point while dragging.
    ''' </summary>
    Dim ll_mloc As New Point
    'This portion of the code is intended for design of grid style
    ' Re_Assign header style decleration Code.
    Private Sub wp_AddTableStyleReassign()
        Try
            'Form the Title of the Grid Tag 
            Me.grdReAssign.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            With grdReAssign
                .Columns(0).HeaderText = "Lead No"
                .Columns(0).Width = 120
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 120
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "From Employee"
                .Columns(2).Width = 150
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "To Employee"
                .Columns(3).Width = 150
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The two team columns are labelled only when lg_Edition is 5; in every other
                ' edition they stay bound but are hidden.
                If lg_Edition = 5 Then
                    .Columns(4).HeaderText = "From Team"
                    .Columns(4).Width = 150
                    .Columns(4).ReadOnly = True
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(5).HeaderText = "To Team"
                    .Columns(5).Width = 150
                    .Columns(5).ReadOnly = True
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                End If
                ' The reason column shows for editions 4, 5 and 7, so edition 4 gets hidden team
                ' columns plus a 700-pixel reason column, while edition 5 shows all seven columns.
                If lg_Edition = 5 Or lg_Edition = 4 Or lg_Edition = 7 Then
                    .Columns(6).HeaderText = "Reason"
                    .Columns(6).Width = 700
                    .Columns(6).ReadOnly = True
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(6).Visible = False
                End If

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    ' End Of Re_Assign header style decleration Code.
    'Status header style decleration Code
    Private Sub wp_AddTableStyleStatus()
        Try
            ''Form the Title of the Grid Tag 
            Me.grdOrderProduct.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            With grdOrderProduct
                .Columns(0).HeaderText = "Product Name"
                .Columns(0).Width = 150
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Brand"
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 150
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Model"
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 130
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Quantity, Rate and Amount are aligned right so their digits line up; the text
                ' columns stay left-aligned.
                .Columns(3).HeaderText = "Quantity"
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(4).HeaderText = "Rate"
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(5).HeaderText = "Amount"
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(6).HeaderText = "Description"
                .Columns.Item(6).ReadOnly = True
                .Columns.Item(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    ' End of Status header style decleration Code
    Private Sub chkShowNextDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowNextDetail.CheckedChanged
        Try
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
                    .Columns(3).Width = 250
                    .Columns(7).Width = 350
                End With
            Else
                With grdFollowUp
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                    .Columns(3).Width = 547

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Every tool strip and context menu on the form gets the same ClsToolbarRenderer, so they
        ' share one drawing style.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
        Me.cmsAttachment.Renderer = New ClsToolbarRenderer
        Me.cmsQuotation.Renderer = New ClsToolbarRenderer
        Me.cmsAttachmentSFtp.Renderer = New ClsToolbarRenderer
        Me.cmsQuickDateQ.Renderer = New ClsToolbarRenderer
        Me.Cmsquickdates.Renderer = New ClsToolbarRenderer
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ' Button To Show Grid Search Panel
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Acts as a toggle: a hidden panel is shown, expanded and focused, and a visible one is hidden
    ''' with focus returned to txtName.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If ultraSearchGrpBox.Visible = False Then
                ultraSearchGrpBox.Visible = True
                ultraSearchGrpBox.Expanded = True
                ' Places the panel's top-left corner 750 pixels left of the toolbar's right edge
                ' and 10 pixels below its top, so it opens over the toolbar area no matter where
                ' it was dragged before.
                ultraSearchGrpBox.Location = New System.Drawing.Point(TlStrip.Right - 750, TlStrip.Top + 10)
                txtSName.Focus()
                ' Hides the date filter box whenever the search panel opens, so the two panels do
                ' not overlap.
                uegbDateFilter.Visible = False
            Else
                ultraSearchGrpBox.Visible = False
                txtName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    Private Sub ultraSearchGrpBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchGrpBox.MouseDown
        Try
            ' Only the left button records a grab point; other buttons leave the previous value,
            ' and MouseMove ignores them anyway.
            If e.Button = MouseButtons.Left Then ll_mloc = e.Location
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    Private Sub ultraSearchGrpBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchGrpBox.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                ' Moves the panel by the pointer's offset from the grab point, so the same spot
                ' stays under the cursor: pressed at (20,5) and now at (30,8), the panel moves 10
                ' right and 3 down.
                ultraSearchGrpBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    Private Sub btnmnuAttachViewfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuAttachViewfile.Click
        ' Opens the menu 10 pixels right and 15 down from the button's top-left corner, which puts
        ' it just below the button.
        cmsAttachment.Show(btnmnuAttachViewfile, 10, 15)
    End Sub
    Private Sub tsmViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmViewFile.Click
        Try
            ' The check is only that the grid has at least one row, not that a particular row is
            ' selected.
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Also flags the grid with the error provider icon, so the warning stays visible
                ' after the message box closes.
                Me.ErrEnquiry.SetError(Me.grdAttachment, "Please Select File to View.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    'When User click on View File toolbar menu item of Add Followup form Code.
    'View File Button Code
    Private Sub btnmnuQuoView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuQuoView.Click
        Me.cmsQuotation.Show(btnmnuQuoView, 10, 15)
    End Sub
    ''' <summary>
    ''' The cursor reset after End Try runs on every path, including the early Exit Try and a caught
    ''' exception.
    ''' </summary>
    Private Sub tsmQuoView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuoView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wl_QhID chooses the path: 0 or any negative value gives the same prompt and error
            ' icon, and only a positive id opens the report and clears the icon.
            If wl_QhID = 0 Then
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrEnquiry.SetError(Me.grdQuotation, "Please select the Quotation File to view")
                ' Exit Try jumps to the cursor reset below instead of leaving the method, so the
                ' wait cursor is not left in place.
                Exit Try
            ElseIf wl_QhID > 0 Then
                wp_GetReport_Quotation_View()
                Me.ErrEnquiry.SetError(Me.grdQuotation, "")
            Else
                MsgBox("Please select the Quotation File to view", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrEnquiry.SetError(Me.grdQuotation, "Please select the Quotation File to view")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' e.X and e.Y are relative to the grid, so showing the menu with the grid as its reference
    ''' control opens it exactly at the pointer.
    ''' </summary>
    Private Sub grdAttachment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAttachment.MouseDown
        Dim Pnt As New Point
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                Pnt.X = e.X
                Pnt.Y = e.Y
                Me.cmsAttachment.Show(Me.grdAttachment, Pnt)
                Pnt = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same right-click pattern as the attachment grid, but it opens the quotation menu; left
    ''' clicks only flash the wait cursor.
    ''' </summary>
    Private Sub grdQuotation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdQuotation.MouseDown
        Dim Pnt As New Point
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                Pnt.X = e.X
                Pnt.Y = e.Y
                cmsQuotation.Show(Me.grdQuotation, Pnt)
                Pnt = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub utpcTeam_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles utpcTeam.Paint
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    'When User click on View File toolbar menu item of Add Followup form ATTACH S_FTP
    'View File Button Code
    Private Sub tsmViewFileAttachS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmViewFileAttachS.Click
        ' Mirrors the attachment View File handler for the FTP grid: it needs at least one row,
        ' otherwise it warns and flags grdFTP.
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Me.ErrEnquiry.SetError(Me.grdFTP, "Please Select File to View.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try
    End Sub
    Private Sub btnmnuCmsFtp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuCmsFtp.Click
        cmsAttachmentSFtp.Show(btnmnuCmsFtp, 10, 15)
    End Sub
    ''' <summary>
    ''' Right-click on the FTP grid opens the same menu as btnmnuCmsFtp, at the pointer instead of
    ''' under the button.
    ''' </summary>
    Private Sub grdFTP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFTP.MouseDown
        Dim Pnt As New Point
        Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                Pnt.X = e.X
                Pnt.Y = e.Y
                Me.cmsAttachmentSFtp.Show(Me.grdFTP, Pnt)
                Pnt = Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub picCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The customer text comes from picCustomer.Tag, which must be filled elsewhere before
            ' the click; any exception here is dropped without a message, and the cursor is still
            ' reset.
            MsgBox("This lead is linked to customer" & vbNewLine & picCustomer.Tag, MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmEnquiryHistory_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Runs once, after the form is first shown, and sets the vertical scroll position to 0
            ' so the form opens at its top.
            Me.VerticalScroll.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Value 0 is the "Select" placeholder: the text box is disabled, greyed and cleared so
            ' no stale text can be used for a search. Any other value enables it with a white
            ' background.
            Select Case Me.cboSearchText.SelectedValue
                Case 0 'Select
                    Me.txtSearchValue.Enabled = False
                    Me.txtSearchValue.BackColor = Color.WhiteSmoke
                    Me.txtSearchValue.Text = ""
                Case Else
                    Me.txtSearchValue.Enabled = True
                    Me.txtSearchValue.BackColor = Color.White
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub cboSearchCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectedIndexChanged

    End Sub
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The first Select only enables or disables the value combo, and 0 also clears its
            ' selection with index -1. The second refills the value list for the field code.
            Select Case Me.cboSearchCombo.SelectedValue
                Case 0 'Select
                    Me.cboSearchValue.Enabled = False
                    Me.cboSearchValue.SelectedIndex = -1
                Case Else
                    Me.cboSearchValue.Enabled = True
            End Select

            ' Codes 1 to 8 each load their own list into the value combo; 0 and any code outside 1
            ' to 8 leave the list as it was.
            Select Case Me.cboSearchCombo.SelectedValue
                Case 1 '   Customer
                    wp_FillSearch_CustomerName()
                Case 2 '   Customer Type
                    wp_FillSearch_CustomerType()
                Case 3 '   Region
                    wp_FillSearch_Region()
                Case 4 '   Type
                    wp_FillSearch_LeadType()
                Case 5 '   Source
                    wp_FillSearch_Source()
                Case 6 '   Priority
                    wp_FillSearch_Priority()
                Case 7 ' Stage
                    wp_FillSearch_LeadStage()
                Case 8 '   Status
                    wp_FillSearch_Closure()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Turns the close button's text Firebrick while the pointer hovers over it; MouseLeave sets it
    ''' back to black.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Only hides the panel; the values entered in it are kept, so reopening it with wp_ShowSearch
    ''' shows them again.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.ultraSearchGrpBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the title employee and team fields according to CallingFrm, with -1 used as the "all"
    ''' value. In edition 5, "My" takes gl_EmpID, gs_EmployeeName and gb_Employee_ShowNoTeam with
    ''' team -1 labelled " - ALL - ", "Adhoc" and "Team" pass the choice to their helpers, and
    ''' "Organization" sets both ids to -1.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                ' A CallingFrm value that matches none of the four cases leaves every title field
                ' unchanged.
                Select Case CallingFrm
                    Case "My"
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName
                        wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "
                    Case "Adhoc"
                        Call wp_set_Adhoc_First_TeamOrEmployee()
                    Case "Team"
                        Call wp_set_Team_FirstTeam()
                    Case "Organization"
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1
                End Select
            Else
                ' Outside edition 5 only "Organization" is handled, and it resets just the
                ' employee id to -1; team fields are left as they are.
                If CallingFrm = "Organization" Then
                    wl_Title_empID = -1
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Sub
        End Try


    End Sub

End Class
