' Part of the customer form that fills its lookup combos, maintains an in-memory contact list and
' drives a floating, draggable search panel. The type, region and team combos are bound to query
' results, and the wp_SetCbo* methods later select a stored ID, appending a row for that ID when
' it is not in the active list and raising the matching wb_Reload_* flag. Contacts live in
' wodt_CustomerContact, which the add and edit paths hand to a modal detail dialog and the delete
' path flags in place. Nearly every method catches its own exceptions and shows them in a critical
' message box instead of rethrowing.
Imports System.Windows.Forms
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports GalbetiaKey
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.InternalEnum
Imports Infragistics.Win
Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Private Members"
    ''' <summary>
    ''' In-memory contact table shared with the detail dialog. Edits made there land here directly,
    ''' and deletion only sets its IsDeleted column.
    ''' </summary>
    Private wodt_CustomerContact As New DataTable
    ''' <summary>
    ''' Point inside SearchBox where the left button went down, used as the drag anchor by
    ''' SearchBox_MouseMove.
    ''' </summary>
    Private ll_mloc As New Point
    ''' <summary>
    ''' Set by wp_SetCboRegion when it had to append a row to the region combo's bound table for an
    ''' ID missing from the loaded list.
    ''' </summary>
    Private wb_Reload_Region As Boolean = False
    Private wb_Reload_Type As Boolean = False
    Private wb_Reload_Team As Boolean = False

    ''' <summary>
    ''' Rebinds one combo from usrChild: 1 loads the customer-type list and 2 loads the region list,
    ''' each limited to active rows and sorted by name. Any other number does nothing.
    ''' </summary>
    Private Sub wp_RefreshComboBox(ByVal number As Short)
        Dim ls_Sql As String
        Try
            Select Case number
                Case 1 ' cus Type
                    Try
                        ' The parent ID and the active flag, rendered by
                        ' ClsValueParser.BooleanValue, are concatenated straight into the SQL
                        ' text.
                        ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID =" & 1 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                        cboCustomerType.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                        cboCustomerType.DisplayMember = "usrcName"
                        cboCustomerType.ValueMember = "usrcID"
                        ' Binding selects the first row. Stepping through 0 to -1 leaves the combo
                        ' bound but with nothing selected, and the guard avoids setting an index
                        ' on an empty list.
                        If cboCustomerType.Items.Count > 0 Then
                            cboCustomerType.SelectedIndex = 0
                            cboCustomerType.SelectedIndex = -1
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
                    End Try
                Case 2 ' Region
                    ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID =" & 8 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                    cboRegion.DisplayMember = "usrcName"
                    cboRegion.ValueMember = "usrcID"
                    If cboRegion.Items.Count > 0 Then
                        cboRegion.SelectedIndex = 0
                        cboRegion.SelectedIndex = -1
                    End If
                Case Else
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Launches ProcessName through the shell, so a document path opens in its associated program
    ''' rather than needing to be an executable. The window is requested maximized. Failures such as
    ''' a missing file are shown, not thrown.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim p As New System.Diagnostics.Process
            Dim s As New System.Diagnostics.ProcessStartInfo
            s.FileName = ProcessName
            s.UseShellExecute = True
            s.WindowStyle = ProcessWindowStyle.Maximized
            p.StartInfo = s
            System.Diagnostics.Process.Start(s)
            p.Dispose()
            s = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Counts other customers whose name equals txtCusName, excluding the record wl_CusID. A result
    ''' above 0 means the name is taken. If the query fails, the error is shown and the function
    ''' returns its default of 0.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Dim ls_sql As String
        Try
            ' Single quotes are doubled so a name like O'Neil becomes O''Neil inside the SQL
            ' literal.
            ls_sql = "SELECT COUNT(1) FROM Customer WHERE  cusName ='" & txtCusName.Text.Replace("'", "''") & "'" & "And cusID <> " & wl_CusID
            wf_DuplicateName = CLng(clsDataStore.Access.GetSingleValue(ls_sql))
            Return wf_DuplicateName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_sql = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Selects TypeId in cboCustomerType, even when that ID is inactive and therefore absent from
    ''' the list loaded by wp_RefreshComboBox. An ID of 0 clears the selection.
    ''' </summary>
    Private Sub wp_SetCboType(ByVal TypeId As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim lnew_Row As DataRow
        Dim ldt_Datatable As DataTable
        Dim strType As String
        Dim ls_type As String
        Try
            If TypeId = 0 Then
                ' No row carries ID -1, so the value lookup finds nothing and the combo ends with
                ' no selection.
                cboCustomerType.SelectedValue = -1
            Else
                cboCustomerType.SelectedValue = TypeId
                ' Assigning a SelectedValue that matches no row leaves SelectedIndex at -1, which
                ' is how this branch detects an ID outside the loaded list.
                If cboCustomerType.SelectedIndex = -1 Then
                    ' Example: stored type 42 is inactive, so it is not listed. Its name is
                    ' fetched, the row (42, name) is appended to the bound table and then
                    ' selected, so the saved value still displays.
                    ldt_Datatable = CType(cboCustomerType.DataSource, DataTable)
                    lnew_Row = ldt_Datatable.NewRow
                    strType = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeId
                    ls_type = CStr(clsDataStore.Access.GetSingleValue(strType))
                    lnew_Row.Item("usrcID") = TypeId
                    lnew_Row.Item("usrcName") = ls_type
                    ldt_Datatable.Rows.Add(lnew_Row)
                    cboCustomerType.SelectedValue = TypeId
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Marks the grid's current contact as deleted in wodt_CustomerContact rather than removing the
    ''' row. There is no Catch here. A missing primary key, or a static ID not found by Rows.Find,
    ''' raises an error that tsmiCusConDelete_Click reports.
    ''' </summary>
    Private Sub wp_DeleteContactDetails()
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdCustomerContact.RowCount = 0 Then
                MsgBox(" Please Select A Contact To Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdCustomerContact, "No Contact Details found to Delete")
                ' Exit Try still runs the Finally block before leaving.
                Exit Try
            End If
            Dim llContactID As Long = CLng(grdCustomerContact.CurrentRow.Cells("CContactStaticID").Value)
            wodt_CustomerContact.Rows.Find(llContactID).Item("IsDeleted") = True
        Finally
            go_frmCusContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the detail dialog modally on the current grid row, passing its static ID and the
    ''' shared contact table. Whatever the dialog changes is already in wodt_CustomerContact when
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub wp_EditContactDetails()
        Me.Cursor = Cursors.WaitCursor
        go_frmCusContact = New frmCusContactPersonDetail
        Dim lnew_Row As DataRow
        Try
            If grdCustomerContact.RowCount = 0 Then
                errProvider.SetError(grdCustomerContact, "No Contact Details found to Edit")
                MsgBox("Please Select a Contact Details To Edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            ' Column 0 of the grid must hold the contact's static ID. The delete path reads the
            ' same value by the cell name CContactStaticID.
            Dim llContactStaticID As Long = CType(grdCustomerContact.Item(0, grdCustomerContact.CurrentRow.Index).Value, Long)
            go_frmCusContact = New frmCusContactPersonDetail
            go_frmCusContact.StaticID = llContactStaticID
            go_frmCusContact.odt_ContactPerson = wodt_CustomerContact
            go_frmCusContact.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lnew_Row = Nothing
            ' Disposes whichever dialog instance is current, including the one created at entry
            ' when the grid is empty and the method exits early.
            go_frmCusContact.Dispose()
            go_frmCusContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the same dialog as the edit path, but with StaticID 0 instead of a selected row's ID,
    ''' over the shared contact table.
    ''' </summary>
    Private Sub wp_AddContactDetails()
        Me.Cursor = Cursors.WaitCursor
        go_frmCusContact = New frmCusContactPersonDetail
        Try
            go_frmCusContact.StaticID = 0
            go_frmCusContact.odt_ContactPerson = wodt_CustomerContact
            go_frmCusContact.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            go_frmCusContact.Dispose()
            go_frmCusContact = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same approach as wp_SetCboType applied to cboRegion. An ID missing from the active region
    ''' list is fetched by name from usrChild, appended and selected, and wb_Reload_Region is
    ''' raised.
    ''' </summary>
    Private Sub wp_SetCboRegion(ByVal RegionID As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim lnew_Row As DataRow
        Dim ldt_Datatable As DataTable
        Dim strType As String
        Dim ls_Region As String
        Try
            If RegionID = 0 Then
                cboRegion.SelectedValue = -1
            Else
                cboRegion.SelectedValue = RegionID
                If cboRegion.SelectedIndex = -1 Then
                    ldt_Datatable = CType(cboRegion.DataSource, DataTable)
                    lnew_Row = ldt_Datatable.NewRow
                    strType = "SELECT usrcName FROM usrChild WHERE usrcID=" & RegionID
                    ls_Region = CStr(clsDataStore.Access.GetSingleValue(strType))
                    lnew_Row.Item("usrcID") = RegionID
                    lnew_Row.Item("usrcName") = ls_Region
                    ldt_Datatable.Rows.Add(lnew_Row)
                    cboRegion.SelectedValue = RegionID
                    wb_Reload_Region = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same approach for cboTeam, whose list wp_Fill_Combo_Team builds from active teams. A missing
    ''' team ID is looked up in the Team table before the row is appended.
    ''' </summary>
    Private Sub wp_SetCboTeam(ByVal TeamID As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim lnew_Row As DataRow
        Dim ldt_Datatable As DataTable
        Dim strTeam As String
        Dim ls_Team As String
        Try
            If TeamID = 0 Then
                cboTeam.SelectedValue = -1
            Else
                cboTeam.SelectedValue = TeamID
                If cboTeam.SelectedIndex = -1 Then
                    ldt_Datatable = CType(cboTeam.DataSource, DataTable)
                    lnew_Row = ldt_Datatable.NewRow
                    strTeam = "SELECT tName FROM Team WHERE tID=" & TeamID
                    ls_Team = CStr(clsDataStore.Access.GetSingleValue(strTeam))
                    lnew_Row.Item("tID") = TeamID
                    lnew_Row.Item("tName") = ls_Team
                    ldt_Datatable.Rows.Add(lnew_Row)
                    cboTeam.SelectedValue = TeamID
                    wb_Reload_Team = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies the shared background colour gc_BackColor to the form and toolbar. On the search
    ''' panel's header and content areas, White is used as each appearance's second gradient colour.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor

            Me.SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White

            Me.SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.SearchBox.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub 'Sets The back Color for whole part of the Screen

#End Region

    ''' <summary>
    ''' The toolbar and the contact context menu exist only after InitializeComponent, so their
    ''' renderers must be assigned after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer
        cmsCusContact.Renderer = New ClsToolbarRenderer
    End Sub

#Region " Form Events "

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the search panel. On showing, it is expanded and placed 600 pixels left of the
    ''' toolbar's right edge and 10 below its top, with focus on the customer-name search box. On
    ''' hiding, focus returns to the customer-name field.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSCustName.Focus()
            Else
                SearchBox.Visible = False
                txtCusName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            ' Remembers the grab point in the panel's own coordinates for the drag in
            ' SearchBox_MouseMove.
            If e.Button = Windows.Forms.MouseButtons.Left Then ll_mloc = e.Location
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' e.Location is measured relative to the panel, which moves with the cursor, so
                ' adding the offset from the grab point keeps that point under the cursor.
                ' Example: grabbed at (20,5) with the mouse now at (25,8), the panel shifts by
                ' (5,3).
                SearchBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The three menu handlers wrap the contact methods so any exception escaping them, notably
    ''' from the delete path, is shown and the cursor is restored.
    ''' </summary>
    Private Sub tsmiCusConAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCusConAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_AddContactDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCusConEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCusConEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_EditContactDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiCusConDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCusConDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_DeleteContactDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnmnuContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmnuContact.Click
        ' Drops the contact menu 10 pixels right of and 15 below the button's top-left corner.
        cmsCusContact.Show(btnmnuContact, 10, 15)
    End Sub

    Private Sub grdCustomerContact_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdCustomerContact.MouseDown
        Dim p As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only a right click opens the contact menu, positioned at the click point in the
            ' grid's coordinates.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                p.X = e.X
                p.Y = e.Y
                cmsCusContact.Show(grdCustomerContact, p)
                p = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user choices, not on programmatic changes. Criterion
    ''' value 0 disables and empties the free-text value box, and any other value enables it.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case cboSearchText.SelectedValue
                Case 0
                    txtSearchValue.Enabled = False
                    txtSearchValue.BackColor = Color.WhiteSmoke
                    txtSearchValue.Text = ""
                Case Else
                    txtSearchValue.Enabled = True
                    txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The first Select enables the value combo for any criterion except 0, which also clears it.
    ''' The second reloads its list for criteria 1, 2 and 3. Other non-zero values keep whatever
    ''' list was bound before.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchCombo.SelectedValue
                Case 0
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select
            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_CustomerType_Combo()
                Case 2
                    wp_FillSearch_Region_Combo()
                Case 3
                    wp_Fill_SearchCombo_Team()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same active, name-sorted usrChild query as Case 1 of wp_RefreshComboBox, but bound to the
    ''' search value combo and left with no selection.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Search counterpart of the region list in wp_RefreshComboBox. It uses the same parent ID 8
    ''' and active filter.
    ''' </summary>
    Private Sub wp_FillSearch_Region_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds only active teams to cboTeam, which is why wp_SetCboTeam may have to append an
    ''' inactive team before selecting it.
    ''' </summary>
    Private Sub wp_Fill_Combo_Team()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT tID, tName FROM Team WHERE tIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY tName"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the same active-team list into the search value combo instead of cboTeam.
    ''' </summary>
    Private Sub wp_Fill_SearchCombo_Team()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT tID, tName FROM Team WHERE tIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY tName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "tID"
            cboSearchValue.DisplayMember = "tName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Unlike wp_ShowSearch, closing here hides the panel without moving focus.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Highlights the close button in firebrick while the pointer hovers over it.
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
