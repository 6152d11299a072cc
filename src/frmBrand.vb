Option Explicit On
Imports BasCommon
Imports System.Data.Common
Imports System.Drawing.Color
''' <summary>
''' Brand master screen. A grid lists Brand rows, and clicking a row loads that brand into the
''' detail text boxes for editing. Save inserts or updates depending on wl_BrandId. The search panel
''' rebuilds the grid query from the name box and one chosen field. The visible fields, the search
''' options and the notes length all vary with lg_Edition, and the buttons follow the rights loaded
''' for the Brand module.
''' </summary>
Public Class frmBrand
    Implements ITransaction

    ''' <summary>
    ''' Key of the brand shown in the detail fields. 0 means no record is loaded, so wp_Save inserts
    ''' and wp_Delete refuses. It is set from the grid in grdBrand_CellClick and reset to 0 after
    ''' each save, delete or New.
    ''' </summary>
    Private wl_BrandId As Long
    ''' <summary>
    ''' Rights for the Brand module, replaced in wp_CheckViewRights at load. CanAdd, CanEdit and
    ''' canDelete are read again whenever wp_Clear or wp_Retrieve re-enable the Save and Delete
    ''' buttons.
    ''' </summary>
    Private wo_ModuleRights As New BasCommon.ModuleRights
    ''' <summary>
    ''' Point inside uegbSearchBox where the left button went down. It is kept between MouseDown and
    ''' MouseMove so that dragging moves the panel by the pointer's offset from it.
    ''' </summary>
    Private ll_mloc As New Point

    '------------------------------------GENERAL------------------------------------------------
    Private Sub frmBrand_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ClientSizeChanged
        ' Re-applies the form title through gp_SetFormTitle each time the client area is resized,
        ' such as when Load maximizes the form.
        Me.Cursor = Cursors.WaitCursor
        Try
            BasCommon.gp_SetFormTitle(Me, "Brand")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmBrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters. wp_Fill binds the grid first because wp_AddTbleStyles and
        ' wp_SetEdition address its columns by index. wp_SetRemarkLength runs after the edition
        ' layout so the notes counter shows the final MaxLength. wp_FillSearchText comes last and
        ' builds the search choices for the same edition.
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.WindowState = FormWindowState.Maximized
            Me.Text = ""
            lblDisplay.Text = ""
            uegbSearchBox.BringToFront()
            uegbSearchBox.Expanded = False
            wp_Fill()
            wp_AddTbleStyles()
            wp_CheckViewRights()
            wp_SetEdition()
            wp_SetRemarkLength()
            wp_FillSearchText()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_FillSearchText()
        ' Builds the "search by" choices as an ID/text table. IDs 1 to 8 are the codes wp_Search
        ' maps to columns (1 contact person, 2 address, 3 telephone, 4 mobile, 5 fax, 6 email, 7
        ' website, 8 notes), and 0 means no field. The ID, not the list position, ties each entry
        ' to its column.
        Dim ll_TableRow As DataRow
        Dim ldtb_data As DataTable
        Me.Cursor = Cursors.WaitCursor
        ldtb_data = New DataTable
        Try
            '----Create Table Columns----
            ldtb_data.Columns.Add().ColumnName = "ID"
            ldtb_data.Columns.Add().ColumnName = "SearchByText"
            '-----(none)----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 0
            ll_TableRow.Item("SearchByText") = "(none)"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Contact Person----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 1
            ll_TableRow.Item("SearchByText") = "Contact Person"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Address----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 2
            ll_TableRow.Item("SearchByText") = "Address"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Telephone/s----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 3
            ll_TableRow.Item("SearchByText") = "Telephone"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Mobile/s----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 4
            ll_TableRow.Item("SearchByText") = "Mobile"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Fax/s----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 5
            ll_TableRow.Item("SearchByText") = "Fax No"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Email----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 6
            ll_TableRow.Item("SearchByText") = "Email"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Website----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 7
            ll_TableRow.Item("SearchByText") = "Website"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            '-----Notes----
            ll_TableRow = ldtb_data.NewRow()
            ll_TableRow.Item("ID") = 8
            ll_TableRow.Item("SearchByText") = "Notes"
            ldtb_data.Rows.Add(ll_TableRow)
            ll_TableRow = Nothing
            ' Sorting the DefaultView and copying it with ToTable gives a new table whose rows are
            ' in text order. The IDs travel with their rows, so the reorder does not affect
            ' wp_Search.
            ldtb_data.DefaultView.Sort = "SearchByText ASC"
            ldtb_data = ldtb_data.DefaultView.ToTable

            ' Each call passes one option ID to gp_RemoveRow_SearchCombo. Editions 1 to 3 pass
            ' Mobile (4), Fax No (5) and Website (7), and editions 4, 5 and 7 pass only Fax No
            ' (5). Any other edition makes no call and keeps all nine entries.
            Select Case lg_Edition
                Case 1, 2, 3
                    Call gp_RemoveRow_SearchCombo(ldtb_data, 4)
                    Call gp_RemoveRow_SearchCombo(ldtb_data, 5)
                    Call gp_RemoveRow_SearchCombo(ldtb_data, 7)
                Case 4, 7, 5
                    Call gp_RemoveRow_SearchCombo(ldtb_data, 5)
            End Select

            ' ValueMember makes SelectedValue return the ID that wp_Search and
            ' cboSearchText_SelectionChangeCommitted test. SelectedIndex -1 starts with nothing
            ' chosen, so a search with text in txtSearchValue but no choice adds no field
            ' condition.
            cboSearchText.DataSource = ldtb_data
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_CheckViewRights()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Save starts gated by CanAdd because the form opens with no record loaded.
            ' wp_Retrieve switches it to CanEdit once an existing brand is shown, and wp_Clear
            ' switches it back.
            wo_ModuleRights = gf_GetModuleRights(eModules.Organization_Master_Brand)
            btnNew.Enabled = wo_ModuleRights.CanAdd
            btnSave.Enabled = wo_ModuleRights.CanAdd
            btnDelete.Enabled = wo_ModuleRights.canDelete
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only editions 4, 7 and 5 change the notes limit, to 250, 500 and 1000. Any other
            ' edition keeps the MaxLength already on txtbndRemarks. The counter shows
            ' used/maximum, e.g. "0/250" on an empty edition-4 form.
            Select Case lg_Edition
                Case 4
                    txtbndRemarks.MaxLength = 250
                Case 7
                    txtbndRemarks.MaxLength = 500
                Case 5
                    txtbndRemarks.MaxLength = 1000
            End Select
            lblNotesCount.Text = txtbndRemarks.Text.Length & "/" & txtbndRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_SetEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Edition 1 hides mobile, fax, email, website and the active flag, their grid columns
            ' 5 to 8, and the field/value search controls. It then moves the remarks box up and
            ' narrows the search panel. Edition 2 only trims the search panel. Edition 3 hides
            ' mobile, fax and website and moves email into the freed space. Other editions keep
            ' the designer layout.
            Select Case lg_Edition
                Case 1
                    lblMobileNo.Visible = False
                    txtbndMobileNo.Visible = False
                    lblFaxno.Visible = False
                    txtbndFaxNo.Visible = False
                    lblEmail.Visible = False
                    txtbndEmail.Visible = False
                    lblWebSite.Visible = False
                    txtbndWebsite.Visible = False
                    chkIsActive.Visible = False
                    grdBrand.Columns(5).Visible = False
                    grdBrand.Columns(6).Visible = False
                    grdBrand.Columns(7).Visible = False
                    grdBrand.Columns(8).Visible = False
                    lblRemark.Left = 43
                    lblRemark.Top = 459
                    txtbndRemarks.Left = 149
                    txtbndRemarks.Top = 459
                    chkIsActive.Width = 120
                    chkIsActive.Left = 43
                    chkIsActive.Top = 545
                    lblByText.Visible = False
                    cboSearchText.Visible = False
                    txtSearchValue.Visible = False
                    btnSearch.Left = 175
                    btnSearch.Top = 48
                    btnShowAll.Left = 259
                    btnShowAll.Top = 48
                    txtSearchName.Location = New System.Drawing.Point(95, 10)
                    txtSearchName.Width = 240
                    uegbSearchBox.Width = 360
                    ' Height is assigned while the panel is expanded, and the panel is then
                    ' collapsed again, leaving it in the collapsed state Load put it in.
                    uegbSearchBox.Expanded = True
                    uegbSearchBox.Height = 116
                    uegbSearchBox.Expanded = False
                Case 2
                    lblByText.Visible = False
                    cboSearchText.Visible = False
                    txtSearchValue.Visible = False
                    btnSearch.Left = 175
                    btnSearch.Top = 48
                    btnShowAll.Left = 259
                    btnShowAll.Top = 48
                    txtSearchName.Location = New System.Drawing.Point(95, 10)
                    txtSearchName.Width = 240
                    uegbSearchBox.Width = 360
                    uegbSearchBox.Expanded = True
                    uegbSearchBox.Height = 116
                    uegbSearchBox.Expanded = False
                Case 3
                    lblMobileNo.Visible = False
                    txtbndMobileNo.Visible = False
                    lblFaxno.Visible = False
                    txtbndFaxNo.Visible = False
                    lblWebSite.Visible = False
                    txtbndWebsite.Visible = False
                    ' Email takes the spot at (149, 459) that edition 1 gives the remarks box,
                    ' with its label alongside.
                    lblEmail.Location = New Point(41, 464)
                    txtbndEmail.Location = New Point(149, 459)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_New()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Resetting the key before clearing makes the next Save an insert instead of an update
            ' of the brand that was on screen. wp_Clear itself leaves wl_BrandId alone.
            wl_BrandId = 0
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    '---------------------------------FOR ADD/EDIT---------------------------------------------
    Public Sub wp_Add() Implements ITransaction.wp_Add
        ' Inserts a new Brand row from the detail fields. Each value has its single quotes doubled
        ' and is trimmed so it can sit inside a quoted SQL literal, e.g. " Kid's Wear" becomes
        ' Kid''s Wear. Blank fields are stored as empty strings, not NULL. Errors are rethrown
        ' after restoring the cursor, so wp_Save's handler reports them and skips its refresh and
        ' clear.
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Name As String
        Dim ls_ContactPerson As String
        Dim ls_Address As String
        Dim ls_Telephones As String
        Dim ls_Mobiles As String
        Dim ls_Fax As String
        Dim ls_Email As String
        Dim ls_Website As String
        Dim ls_Remark As String
        Dim ls_sql As String
        Try
            If Trim(txtbndName.Text) = "" Then 'Name?
                ls_Name = ""
            Else
                ls_Name = Trim(txtbndName.Text.Replace("'", "''"))
            End If
            If Trim(txtbndContactPerson.Text) = "" Then 'ContactPerson?
                ls_ContactPerson = ""
            Else
                ls_ContactPerson = Trim(txtbndContactPerson.Text.Replace("'", "''"))
            End If
            If Trim(txtbndAddress.Text) = "" Then 'Address?
                ls_Address = ""
            Else
                ls_Address = Trim(txtbndAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtbndTelephone.Text) = "" Then 'Telephone?
                ls_Telephones = ""
            Else
                ls_Telephones = Trim(txtbndTelephone.Text.Replace("'", "''"))
            End If
            If Trim(txtbndMobileNo.Text) = "" Then 'Mobile?
                ls_Mobiles = ""
            Else
                ls_Mobiles = Trim(txtbndMobileNo.Text.Replace("'", "''"))
            End If
            If Trim(txtbndFaxNo.Text) = "" Then 'Fax?
                ls_Fax = ""
            Else
                ls_Fax = Trim(txtbndFaxNo.Text.Replace("'", "''"))
            End If
            If Trim(txtbndEmail.Text) = "" Then 'Email?
                ls_Email = ""
            Else
                ls_Email = Trim(txtbndEmail.Text.Replace("'", "''"))
            End If
            If Trim(txtbndWebsite.Text) = "" Then 'Website?
                ls_Website = ""
            Else
                ls_Website = Trim(txtbndWebsite.Text.Replace("'", "''"))
            End If
            If Trim(txtbndRemarks.Text) = "" Then 'Notes?
                ls_Remark = ""
            Else
                ls_Remark = Trim(txtbndRemarks.Text.Replace("'", "''"))
            End If
            ' The active flag goes in as the CheckState number in quotes: '1' when checked, '0'
            ' when unchecked.
            ls_sql = "INSERT INTO Brand(bndName,bndContactPerson,bndAddress,bndTelephone,bndMobileNo,bndFaxNo,bndEmail,bndWebsite,bndNotes,bndIsActive)" & _
                      "VALUES('" & ls_Name & "','" & ls_ContactPerson & "','" & ls_Address & "','" & ls_Telephones & "','" & ls_Mobiles & "','" & _
                      ls_Fax & "','" & ls_Email & "', '" & ls_Website & "','" & ls_Remark & "','" & Me.chkIsActive.CheckState & "')"
            ' The INSERT goes through FillStatement, the same call the grid uses for its SELECTs.
            clsDataStore.Access.FillStatement(ls_sql)
            MsgBox("Brand Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "QuotationTracker")
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Throw
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Save()
        ' Entry point for Save, reached from the button and from Ctrl+S. Nothing is written unless
        ' wf_Isvalid passes. A zero key inserts, and any other key updates that row. Afterwards
        ' the grid is reloaded and the form is reset to a blank new record. On the update path
        ' wp_Edit has already done its own reload and clear, so they happen twice.
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() = True Then
                If wl_BrandId = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Fill()
                ' wp_Clear does not touch the key, so it is zeroed here to make the next save an
                ' insert.
                wl_BrandId = 0
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    '------------------------------------GRID RELATED------------------------------------------------
    Private Sub wp_fillgrdBrand()
        ' Loads every brand, sorted by name, into the grid. The column order is fixed, bndID first
        ' and bndNotes tenth, because wp_AddTbleStyles and wp_SetEdition style and hide columns by
        ' index 0 to 9. bndIsActive is not selected, so the grid never shows it.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT Brand.bndID, Brand.bndName,Brand.bndContactPerson,Brand.bndAddress,Brand.bndTelephone,Brand.bndMobileNo,Brand.bndFaxNo,Brand.bndEmail,Brand.bndWebsite,Brand.bndNotes FROM Brand ORDER BY bndName"
            grdBrand.DataSource = clsDataStore.Access.FillStatement(ls_sql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_AddTbleStyles()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only Name (1), Contact Person (2) and Notes (9) stay visible. The key and the other
            ' contact columns remain in the grid, which lets grdBrand_CellClick still read bndID.
            grdBrand.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdBrand
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 250
                .Columns(1).Resizable = DataGridViewTriState.[True]
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).Width = 200
                .Columns(2).Resizable = DataGridViewTriState.[True]
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).HeaderText = "Notes"
                .Columns(9).Width = 300
                .Columns(9).Resizable = DataGridViewTriState.[True]
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' Loads the brand whose key is in wl_BrandId into the detail fields. Save is re-gated by
        ' CanEdit since saving is now an update. NULL columns become empty text, and a NULL active
        ' flag unchecks the box. If no row matches, the user is told, the key is reset to 0 and
        ' the form is cleared, so a later Save inserts.
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Dim dtb_Results As DataTable
        Try
            dtb_Results = New DataTable
            btnSave.Enabled = wo_ModuleRights.CanEdit
            btnDelete.Enabled = wo_ModuleRights.canDelete
            ls_sql = "SELECT Brand.bndID,Brand.bndName,Brand.bndContactPerson,Brand.bndAddress,Brand.bndTelephone,Brand.bndMobileNo," & _
                     "Brand.bndFaxNo,Brand.bndEmail,Brand.bndWebsite,Brand.bndNotes,Brand.bndIsActive FROM Brand WHERE bndID=" & wl_BrandId
            dtb_Results = clsDataStore.Access.FillStatement(ls_sql)
            If dtb_Results.Rows.Count > 0 Then
                ' The key is re-read from the returned row, so wl_BrandId matches the stored
                ' bndID.
                wl_BrandId = dtb_Results.Rows(0).Item("bndID")
                If IsDBNull(dtb_Results.Rows(0).Item("bndName")) Then
                    txtbndName.Text = ""
                Else
                    txtbndName.Text = dtb_Results.Rows(0).Item("bndName")
                    ' lblDisplay is written only when the name is present. Callers clear it first
                    ' through wp_Clear, so a NULL name leaves it blank.
                    lblDisplay.Text = dtb_Results.Rows(0).Item("bndName")
                End If
                If dtb_Results.Rows(0).IsNull("bndContactPerson") = True Then
                    txtbndContactPerson.Text = ""
                Else
                    txtbndContactPerson.Text = dtb_Results.Rows(0).Item("bndContactPerson")
                End If
                If dtb_Results.Rows(0).IsNull("bndAddress") = True Then
                    txtbndAddress.Text = ""
                Else
                    txtbndAddress.Text = dtb_Results.Rows(0).Item("bndAddress")
                End If
                If dtb_Results.Rows(0).IsNull("bndTelephone") = True Then
                    txtbndTelephone.Text = ""
                Else
                    txtbndTelephone.Text = dtb_Results.Rows(0).Item("bndTelephone")
                End If
                If dtb_Results.Rows(0).IsNull("bndMobileNo") = True Then
                    txtbndMobileNo.Text = ""
                Else
                    txtbndMobileNo.Text = dtb_Results.Rows(0).Item("bndMobileNo")
                End If
                If dtb_Results.Rows(0).IsNull("bndFaxNo") = True Then
                    txtbndFaxNo.Text = ""
                Else
                    txtbndFaxNo.Text = dtb_Results.Rows(0).Item("bndFaxNo")
                End If
                If dtb_Results.Rows(0).IsNull("bndEmail") = True Then
                    txtbndEmail.Text = ""
                Else
                    txtbndEmail.Text = dtb_Results.Rows(0).Item("bndEmail")
                End If
                If dtb_Results.Rows(0).IsNull("bndWebsite") = True Then
                    txtbndWebsite.Text = ""
                Else
                    txtbndWebsite.Text = dtb_Results.Rows(0).Item("bndWebsite")
                End If
                If dtb_Results.Rows(0).IsNull("bndNotes") = True Then
                    txtbndRemarks.Text = ""
                Else
                    txtbndRemarks.Text = dtb_Results.Rows(0).Item("bndNotes")
                End If
                ' Only edition 5 refreshes the counter here. txtbndRemarks_TextChanged also
                ' updates it in every edition whenever the assignment above changes the text.
                If lg_Edition = 5 Then
                    lblNotesCount.Text = txtbndRemarks.Text.Length & "/" & txtbndRemarks.MaxLength
                End If
                If dtb_Results.Rows(0).IsNull("bndIsActive") = True Then
                    Me.chkIsActive.CheckState = CheckState.Unchecked
                Else
                    ' The stored value is converted to Boolean for Checked.
                    Me.chkIsActive.Checked = dtb_Results.Rows(0).Item("bndIsActive")
                End If
                ' Removes error icons left from an earlier failed validation, since the loaded
                ' values replace what was flagged.
                errProvider.SetError(txtbndName, "")
                errProvider.SetError(txtbndEmail, "")
            Else
                MsgBox("Brand Name does not Exists !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, " Invalid Brand Name.")
                wl_BrandId = 0
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    '------------------------------------FOR DELETE/CLOSE------------------------------------------------
    Private Sub grdBrand_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBrand.CellClick
        ' Loads the clicked brand. The key comes from the grid's current row rather than
        ' e.RowIndex, and an empty grid is skipped. Fields are cleared before wp_Retrieve so that
        ' lblDisplay, which wp_Retrieve sets only for a non-null name, does not keep the previous
        ' brand's name.
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdBrand.RowCount = 0 Then
                Exit Try
            End If
            wp_Clear()
            ' CInt narrows the grid value into the Long key field.
            wl_BrandId = CInt(grdBrand.Item("bndID", grdBrand.CurrentRow.Index).Value)
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Close()
        ' Closing raises FormClosing, which drops the shared reference to this form.
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '---------------------------------VALIDATION FUNCTION---------------------------------------------
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Returns True only when the name is non-blank and any email passes the checks. On the
        ' first failure it shows an error icon beside that box, focuses it and returns False. The
        ' email is tested with IsValidEmail only when IsVaildEmailSeperator returns True for the
        ' text; otherwise it passes. After an exception the message is shown and the function
        ' returns its default False.
        Dim lo_isvalidEmail As Object = True
        Me.Cursor = Cursors.WaitCursor
        Try
            If Trim(txtbndName.Text) = "" Then
                errProvider.SetError(txtbndName, "Please enter Brand Name")
                txtbndName.Focus()
                wf_Isvalid = False
                Exit Function
            Else
                errProvider.SetError(txtbndName, "")
            End If
            If Trim(txtbndEmail.Text) <> "" Then
                If ClsValidation.IsVaildEmailSeperator(txtbndEmail.Text) = True Then
                    If Not ClsValidation.IsValidEmail(txtbndEmail.Text) Then
                        errProvider.SetError(txtbndEmail, "Please enter valid Email address")
                        txtbndEmail.Focus()
                        wf_Isvalid = False
                        Exit Function
                    End If
                End If
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            GoTo EventExitSub
        End Try
        ' Every normal return leaves before EventExitSub, so only the exception path restores the
        ' arrow here. The callers set the cursor back themselves.
        Exit Function
EventExitSub:
        Me.Cursor = Cursors.Arrow
    End Function
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Resets the detail fields to a blank new record. It clears the error icons on name, email
        ' and grid, focuses the name box and gates Save by CanAdd. wl_BrandId is left as is;
        ' callers reset it when the next save must be an insert.
        Me.Cursor = Cursors.WaitCursor
        Try
            txtbndName.Clear()
            txtbndContactPerson.Clear()
            txtbndAddress.Clear()
            txtbndTelephone.Clear()
            txtbndMobileNo.Clear()
            txtbndFaxNo.Clear()
            txtbndEmail.Clear()
            txtbndWebsite.Clear()
            txtbndRemarks.Clear()
            lblDisplay.Text = ""
            ' New brands default to active.
            chkIsActive.CheckState = CheckState.Checked
            errProvider.SetError(txtbndName, "")
            errProvider.SetError(txtbndEmail, "")
            errProvider.SetError(grdBrand, "")
            txtbndName.Focus()
            btnSave.Enabled = wo_ModuleRights.CanAdd
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    '------------------------------------------FORDELETE(WPDELETE)------------------------------------
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        ' Deletes the loaded brand after a Yes/No prompt, but only when
        ' clsDataStore.Access.CanDeleteStatements returns True for four count queries against
        ' EnquiryProduct, QuotationDetails, OrderProduct and TeamBrands. Otherwise the user gets
        ' the list from wf_UsedInModules. The delete runs inside a transaction that is committed
        ' on success and rolled back from the exception handler.
        Dim ins As New Collection
        Dim ls_sql As String
        Dim dbTransaction As New clsDataStore.Access.Transaction
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With no brand loaded, the message is backed by an error icon on the grid, which the
            ' next wp_Clear removes.
            If wl_BrandId = 0 Then
                MsgBox("Please Select Brand to Delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdBrand, "Please Select Brand to Delete")
            Else
                Dim ll_Response As Long = MsgBox("Do you wish to Delete the selected Brand?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Response = MsgBoxResult.Yes Then
                    ' Each query counts the rows in one table that refer to this brand by bndID.
                    ' The key is numeric, so it is appended without quotes.
                    ins.Add("SELECT COUNT(1) FROM EnquiryProduct WHERE bndID=" & wl_BrandId)
                    ins.Add("SELECT COUNT(1) FROM QuotationDetails WHERE bndID=" & wl_BrandId)
                    ins.Add("SELECT COUNT(1) FROM OrderProduct WHERE bndID=" & wl_BrandId)
                    ins.Add("SELECT COUNT(1) FROM TeamBrands WHERE bndID=" & wl_BrandId)
                    If clsDataStore.Access.CanDeleteStatements(ins) Then
                        dbTransaction.BeginTransaction()
                        ls_sql = "DELETE FROM Brand WHERE bndID=" & wl_BrandId
                        dbTransaction.DeleteStatement(ls_sql)
                        dbTransaction.CommitTransaction()
                        MsgBox("Brand Deleted", MsgBoxStyle.Information, "QuotationTracker")
                        ' The grid is refreshed so the deleted row disappears. The key is reset
                        ' last because wp_Clear does not touch it.
                        wp_Fill()
                        wp_Clear()
                        wl_BrandId = 0
                    Else
                        MsgBox("Could not delete Brand" & Chr(13) & Chr(10) & _
                        "The Selected Brand is used in one or more " & _
                        "of the following modules:" & Chr(13) & Chr(10) & _
                        wf_UsedInModules(), MsgBoxStyle.Critical, "QuotationTracker")
                    End If
                End If
            End If
        Catch ex As Exception
            dbTransaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ls_sql = vbNullString
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Function wf_UsedInModules() As String
        ' Builds the multi-line list shown when a delete is refused. For edition 5 it lists
        ' Enquiry Product, Quotation Product, Team Product and Order Product on four lines, and
        ' editions 1 to 4, 6 and 7 leave out Team Product. Any other edition leaves the middle
        ' empty, which gives a blank line between Enquiry and Order.
        Dim ls_UsedModules As String = ""
        Try
            Select Case lg_Edition
                Case 1, 2, 3, 4, 6, 7
                    ls_UsedModules = " - Quotation Product "
                Case 5
                    ls_UsedModules = " - Quotation Product " & vbCrLf & _
                                     " - Team Product "
            End Select
            ls_UsedModules = " - Enquiry Product " & vbCrLf & ls_UsedModules & vbCrLf & " - Order Product "
            wf_UsedInModules = ls_UsedModules
        Catch ex As Exception
            ' After an exception the function returns Nothing, which concatenates into the message
            ' as empty text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Function
        End Try
    End Function
    '-----------------------------------------FORSAVE(WPEDIT)---------------------------------
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        ' Updates the row keyed by wl_BrandId from the detail fields, with the same trimming,
        ' quote doubling and empty-string handling as wp_Add. It then reloads the grid and clears
        ' the form itself. The key is not reset here; wp_Save does that. Errors are rethrown to
        ' wp_Save after restoring the cursor.
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Name As String
        Dim ls_ContactPerson As String
        Dim ls_Address As String
        Dim ls_Telephones As String
        Dim ls_Mobiles As String
        Dim ls_Fax As String
        Dim ls_Email As String
        Dim ls_Website As String
        Dim ls_Remark As String
        Dim ls_sql As String
        Try
            If Trim(txtbndName.Text) = "" Then 'Name
                ls_Name = ""
            Else
                ls_Name = Trim(txtbndName.Text.Replace("'", "''"))
            End If
            If Trim(txtbndContactPerson.Text) = "" Then 'ContactPerson?
                ls_ContactPerson = ""
            Else
                ls_ContactPerson = Trim(txtbndContactPerson.Text.Replace("'", "''"))
            End If
            If Trim(txtbndAddress.Text) = "" Then 'Address?
                ls_Address = ""
            Else
                ls_Address = Trim(txtbndAddress.Text.Replace("'", "''"))
            End If
            If Trim(txtbndTelephone.Text) = "" Then 'Telephones?
                ls_Telephones = ""
            Else
                ls_Telephones = Trim(txtbndTelephone.Text.Replace("'", "''"))
            End If
            If Trim(txtbndMobileNo.Text) = "" Then 'Mobiles?
                ls_Mobiles = ""
            Else
                ls_Mobiles = Trim(txtbndMobileNo.Text.Replace("'", "''"))
            End If
            If Trim(txtbndFaxNo.Text) = "" Then 'Fax?
                ls_Fax = ""
            Else
                ls_Fax = Trim(txtbndFaxNo.Text.Replace("'", "''"))
            End If
            If Trim(txtbndEmail.Text) = "" Then 'Email?
                ls_Email = ""
            Else
                ls_Email = Trim(txtbndEmail.Text.Replace("'", "''"))
            End If
            If Trim(txtbndWebsite.Text) = "" Then 'Website?
                ls_Website = ""
            Else
                ls_Website = Trim(txtbndWebsite.Text.Replace("'", "''"))
            End If
            If Trim(txtbndRemarks.Text) = "" Then 'Remark?
                ls_Remark = ""
            Else
                ls_Remark = Trim(txtbndRemarks.Text.Replace("'", "''"))
            End If
            ' bndIsActive is written as the quoted CheckState number, as in wp_Add. Only the row
            ' whose bndID equals the current key is changed.
            ls_sql = "UPDATE Brand SET bndName='" & ls_Name & "',bndContactPerson='" & ls_ContactPerson & "',bndAddress='" & ls_Address & "',bndTelephone='" & ls_Telephones & "',bndMobileNo='" & ls_Mobiles & "'," & _
                     "bndFaxNo='" & ls_Fax & "',bndEmail='" & ls_Email & "',bndWebsite='" & ls_Website & "',bndNotes='" & ls_Remark & "',bndIsActive='" & chkIsActive.CheckState & "' WHERE bndID=" & wl_BrandId
            clsDataStore.Access.FillStatement(ls_sql)
            MsgBox("Brand Saved", MsgBoxStyle.Information, "QuotationTracker")
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Throw
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '----------------------------------------------WPFILL------------------------------------------------
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        ' Interface entry for reloading the list. It delegates to wp_fillgrdBrand, which reports
        ' its own errors.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_fillgrdBrand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmBrand_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
            ObjectForm.go_objfrmBrand = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reloads all brands without the search filter. The search boxes keep their contents.
            wp_fillgrdBrand()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Search()
        ' Rebuilds the grid from the search panel. The name box adds a Contains condition on
        ' bndName, and the value box adds one on the column picked in cboSearchText, so filling
        ' both narrows the result by both. Text that HasSpecialChr rejects puts an error icon on
        ' that box and leaves without querying; btnSearch_Click then restores the cursor.
        Dim ll_Response As Boolean
        Dim MyConditionBuilder As New ClsConditionBuilder()
        Dim ls_sql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Column order differs from wp_fillgrdBrand: here email and website come before fax.
            ls_sql = "SELECT bndID,bndName,bndContactPerson,bndAddress,bndTelephone,bndMobileNo,bndEmail,bndWebsite,bndFaxNo,bndNotes" & _
                        " FROM Brand "
            MyConditionBuilder.BaseQuery = ls_sql
            If txtSearchName.Text <> "" Then
                ll_Response = BasCommon.HasSpecialChr(txtSearchName.Text)
                If ll_Response = True Then
                    errProvider.SetError(txtSearchName, "Search criteria does not allow following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchName, "")
                    MyConditionBuilder.Add("bndName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSearchName, "")
            End If
            ' The value box is checked on its own, so a rejected value stops the search even when
            ' the name text passed.
            If txtSearchValue.Text <> "" Then
                ll_Response = BasCommon.HasSpecialChr(txtSearchValue.Text)
                If ll_Response = True Then
                    errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & Chr(13) & Chr(10) & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchValue, "")
                    Dim so_SearchByTextID As Object = cboSearchText.SelectedValue
                    ' SelectedValue is an Object compared late-bound with each ID. With "(none)"
                    ' (0) or nothing selected, no branch matches and the value text adds no
                    ' condition.
                    If so_SearchByTextID = 1 Then
                        MyConditionBuilder.Add("bndContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 2 Then
                        MyConditionBuilder.Add("bndAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 3 Then
                        MyConditionBuilder.Add("bndTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 4 Then
                        MyConditionBuilder.Add("bndMobileNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 5 Then
                        MyConditionBuilder.Add("bndFaxNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 6 Then
                        MyConditionBuilder.Add("bndEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 7 Then
                        MyConditionBuilder.Add("bndWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    ElseIf so_SearchByTextID = 8 Then
                        MyConditionBuilder.Add("bndNotes", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End If
                End If
            End If
            ls_sql = MyConditionBuilder.GetQuery()
            ' ORDER BY is appended after GetQuery so that it follows whatever conditions the
            ' builder placed in the query.
            ls_sql = ls_sql & " ORDER BY bndName"
            grdBrand.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ' Clears the selection so no row looks loaded until the user clicks one.
            grdBrand.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_ShowSearch()
        ' Toggles the search panel. Showing it expands it and places it 600 pixels left of the
        ' toolbar's right edge and 10 below its top; a toolbar ending at x 1366, for example, puts
        ' it at x 766. Hiding it returns focus to the name field.
        Me.Cursor = Cursors.WaitCursor
        Try
            If uegbSearchBox.Visible = False Then
                uegbSearchBox.Visible = True
                uegbSearchBox.Expanded = True
                uegbSearchBox.Location = New Point(tstrip.Right - 600, tstrip.Top + 10)
                txtSearchName.Focus()
            Else
                txtbndName.Focus()
                uegbSearchBox.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub uegbSearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbSearchBox.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only left-button presses record a grab point.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub uegbSearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbSearchBox.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' e.Location is relative to the panel, so adding its change since MouseDown moves
                ' the panel with the pointer. Pressed at (20,5) and now at (30,8), the panel
                ' shifts by (10,3), which brings the grab point back under the pointer.
                uegbSearchBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The toolbar renderer is assigned after InitializeComponent because tstrip exists only once
    ''' the designer code has created it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        tstrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Choosing "(none)" (ID 0) greys out and empties the value box, and any other choice
            ' enables it. This event fires only on user choices, so the SelectedIndex -1 set in
            ' wp_FillSearchText does not change the box.
            If cboSearchText.SelectedValue = 0 Then
                txtSearchValue.Enabled = False
                txtSearchValue.BackColor = System.Drawing.Color.WhiteSmoke
                txtSearchValue.Text = ""
            Else
                txtSearchValue.Enabled = True
                txtSearchValue.BackColor = System.Drawing.Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmBrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Escape asks for confirmation before closing.
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                Dim ll_Response As Long = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Response = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            ' KeyData carries all modifiers, so only Ctrl plus the bare letter matches;
            ' Ctrl+Shift+S, for example, does nothing. Each shortcut acts only when its button is
            ' both enabled and visible, so shortcuts obey the same rights as the buttons.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then
                            wp_Save()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Hides the panel; wp_ShowSearch shows it again on the next Ctrl+F or button press.
            uegbSearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The red hover colour is set back to black in MouseLeave.
            btnSearchClose.ForeColor = System.Drawing.Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = System.Drawing.Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub txtbndRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbndRemarks.TextChanged
        Try
            ' Keeps the used/maximum counter current; 12 characters against a 250 limit, for
            ' example, shows "12/250".
            lblNotesCount.Text = txtbndRemarks.Text.Length & "/" & txtbndRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
