' Maintains named sets of terms and conditions: a header row in Terms and its lines in
' TermsDetails, edited through a list grid, a name box, an active check box and a details grid.
' Picking a header in grdTerms sets wl_tcID, and wp_Retrieve loads that header and its lines into
' the in-memory table wodt_TermsDetails, where line edits are only marked with IsDirty and
' IsDeleted flags. Saving validates the form, then writes through wp_Add when wl_tcID is 0 or
' wp_Edit otherwise, walking the flagged rows to insert, update or delete lines, and finally
' reloads the list and clears the form. The edition number lg_Edition and the module rights decide
' which buttons show and which checks apply, and form load must build the table before the grid
' columns are styled.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

''' <summary>
''' Form that carries out the ITransaction contract (validate, add, edit, delete, fill, retrieve,
''' clear) for terms, with wl_tcID as the one piece of state that says whether the form holds a new
''' set or an existing one.
''' </summary>
Public Class frmTerms
    Implements ITransaction

#Region " Enumerations "

#End Region

#Region " Class Variables "

    ''' <summary>
    ''' In-memory copy of the lines of the current set; wp_FormatTable_TermsDetails replaces it at
    ''' load, and later it is only cleared and refilled, so the grid binding and the column layout
    ''' stay the same.
    ''' </summary>
    Private wodt_TermsDetails As New DataTable
    ''' <summary>
    ''' Id of the Terms header being edited; 0 means no header is selected, which makes wp_Save
    ''' insert rather than update and makes wp_Delete and wp_CreateCopy refuse to run.
    ''' </summary>
    Private wl_tcID As Long

    'Rights
    Private wo_ModuleRights As New ModuleRights
    'Access
    Private OAccessTransaction As New clsDataStore.Access.Transaction

    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' Set to False before each add or edit and to True in their Catch blocks, so wp_Save can tell
    ''' a failed write apart from a successful one even though both methods swallow their
    ''' exceptions.
    ''' </summary>
    Private wb_SaveFailed As Boolean

#End Region

#Region "frmTerms Events"

    ''' <summary>
    ''' Sets the title again on every resize of the client area, so whatever gp_SetFormTitle lays
    ''' out follows the new size.
    ''' </summary>
    Private Sub frmTerms_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ClientSizeChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            gp_SetFormTitle(Me, "Terms")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmTerms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' Drops the selected id and the global reference to this form so nothing outside keeps
            ' pointing at a closing window.
            wl_tcID = 0
            go_frmMasterTerms = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub wp_Fill_Terms()

        Try

            ' Binding a DataTable shows its DefaultView, so this filter hides soft-deleted lines
            ' from the grid while the rows stay in the table until wp_Edit removes them from the
            ' database.
            wodt_TermsDetails.DefaultView.RowFilter = "IsDeleted=false"
            grdTermsDetails.DataSource = wodt_TermsDetails

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Builds the empty schema for the lines table; the column order fixes the grid indexes used in
    ''' wp_AddTableStyles (0 tdStaticID, 1 tdID, 2 tcID, 3 tdTerms, 4 IsDeleted, 5 IsDirty).
    ''' </summary>
    Private Sub wp_FormatTable_TermsDetails()

        Try

            wodt_TermsDetails = New DataTable()

            ' tdStaticID is a local key only: it numbers rows from 1 so a grid row can be found
            ' again with Rows.Find, whether or not the line has been stored yet.
            wodt_TermsDetails.Columns.Add().ColumnName = "tdStaticID"
            wodt_TermsDetails.Columns("tdStaticID").DataType = GetType(Long)
            wodt_TermsDetails.PrimaryKey = New DataColumn() {wodt_TermsDetails.Columns("tdStaticID")}
            wodt_TermsDetails.Columns("tdStaticID").AutoIncrement = True
            wodt_TermsDetails.Columns("tdStaticID").AutoIncrementSeed = 1

            ' tdID holds the database id of the line; the default 0 marks a line that has not been
            ' inserted yet, which wp_Edit uses to choose between INSERT and UPDATE.
            wodt_TermsDetails.Columns.Add().ColumnName = "tdID"
            wodt_TermsDetails.Columns("tdID").DataType = GetType(Long)
            wodt_TermsDetails.Columns("tdID").DefaultValue = 0

            wodt_TermsDetails.Columns.Add().ColumnName = "tcID"
            wodt_TermsDetails.Columns("tcID").DataType = GetType(Long)
            wodt_TermsDetails.Columns("tcID").DefaultValue = 0

            wodt_TermsDetails.Columns.Add().ColumnName = "tdTerms"
            wodt_TermsDetails.Columns("tdTerms").DataType = GetType(String)
            wodt_TermsDetails.Columns("tdTerms").DefaultValue = ""

            ' IsDeleted and IsDirty drive the save: only dirty rows are written, and a deleted row
            ' is either removed from the database or skipped when it was never stored.
            wodt_TermsDetails.Columns.Add().ColumnName = "IsDeleted"
            wodt_TermsDetails.Columns("IsDeleted").DataType = GetType(Boolean)
            wodt_TermsDetails.Columns("IsDeleted").DefaultValue = False

            wodt_TermsDetails.Columns.Add().ColumnName = "IsDirty"
            wodt_TermsDetails.Columns("IsDirty").DataType = GetType(Boolean)
            wodt_TermsDetails.Columns("IsDirty").DefaultValue = False

            wp_Fill_Terms()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub frmTerms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim lo_Key As Keys
        Dim ll_result As Long

        Try

            ' Escape asks for confirmation before closing; because this check is separate from the
            ' Control block, Ctrl+Escape also reaches the prompt.
            If e.KeyValue = Keys.Escape Then

                ll_result = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_result = vbYes Then wp_Close()

            End If

            If e.Control Then

                ' KeyData holds the key together with its modifiers, so each Case matches only the
                ' exact combination; Ctrl+Shift+N, for example, is Keys.N Or Keys.Control Or
                ' Keys.Shift and falls through.
                lo_Key = e.KeyData

                Select Case lo_Key

                    Case Keys.N Or Keys.Control

                        ' Each shortcut runs only when its toolbar button is both enabled and
                        ' visible, so rights and edition limits apply to the keyboard as they do
                        ' to the buttons.
                        If btnNew.Enabled And btnNew.Visible Then wp_Clear()


                    Case Keys.S Or Keys.Control

                        If btnSave.Enabled And btnSave.Visible Then wp_Save() : txtName.Focus()

                    Case Keys.F Or Keys.Control
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If

                    ' Both the numeric keypad plus and the main-keyboard plus open the lines menu.
                    Case Keys.Add Or Keys.Control, Keys.Oemplus Or Keys.Control
                        If btnMnuTerms.Enabled And btnMnuTerms.Visible Then cmsTerms.Show(btnMnuTerms, 10, 15)
                End Select

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


    End Sub

    Private Sub frmTerms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Icon = My.Resources.ST_Bg_Icon
            Me.VerticalScroll.Value = 0
            Me.Text = ""

            ' The order matters: rights set button states first, wp_Fill binds grdTerms and
            ' wp_FormatTable_TermsDetails binds grdTermsDetails, and only then can
            ' wp_AddTableStyles address their columns by index; wp_SetEdition runs last so its
            ' hiding is not undone.
            wp_CheckRights()
            wp_Fill()
            wp_FormatTable_TermsDetails()
            wp_AddTableStyles()
            wp_SetEdition()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_SetEdition()
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Only editions 3 to 7 change the toolbar; edition 3 loses delete, search and the More
            ' menu, 4 and 7 lose only the More menu, and 5, 6 and any other value keep everything.
            Select Case lg_Edition

                Case 3 To 7
                    Select lg_Edition
                        Case 3

                            btnDelete.Visible = False
                            btnShowSearch.Visible = False
                            tsddbMore.Visible = False


                        Case 4
                            tsddbMore.Visible = False

                        Case 7
                            tsddbMore.Visible = False

                    End Select

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_AddTableStyles()

        ' Add Table Styles

        Try

            grdTerms.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdTermsDetails.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With Me.grdTerms

                ' Column 0 of grdTerms is tcID; it stays hidden but grdTerms_CellClick still reads
                ' the id from it.
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "tcID ID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 250
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            With Me.grdTermsDetails

                ' The three id columns are hidden, leaving only the terms text visible; the flag
                ' columns are kept in the grid but hidden too.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Terms"
                .Columns(3).Width = 800
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).Visible = False
                .Columns(4).HeaderText = "IsDeleted"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).Visible = False
                .Columns(5).HeaderText = "IsDirty"
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub wp_Fill_TermsGrid()

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ls_SQL As String

            ' Newest sets come first because tcID is sorted descending.
            ls_SQL = " SELECT tcID, tcName FROM Terms "
            ls_SQL = ls_SQL & " ORDER BY tcID DESC"

            grdTerms.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_CheckRights()

        'Checking the user rights on this module
        Try

            ' The rights object is kept in a field so wp_Retrieve can later switch Save to the
            ' edit right; here Save and New follow the add right, since a cleared form can only
            ' create.
            wo_ModuleRights = gf_GetModuleRights(eModules.Organization_Master_Terms)

            btnSave.Enabled = wo_ModuleRights.CanAdd
            btnNew.Enabled = wo_ModuleRights.CanAdd
            btnDelete.Enabled = wo_ModuleRights.canDelete

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

#End Region

#Region " Implementing ITransaction "

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        ' Any exception is reported and the function ends without a Return, so it yields False and
        ' the save is skipped.
        Try

            'If Standard then allow only one record to be stored

            If lg_Edition = 3 And wl_tcID = 0 Then

                ' In edition 3 a set can only be modified: a new one (wl_tcID = 0) is refused, so
                ' that edition keeps whichever sets already exist and cannot add more.
                MsgBox("Standard edition supports only one Terms & Conditions." & ControlChars.CrLf & "Please select the terms to modify.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTerms, "Please select the terms to modify.")
                Return False
            Else
                errProvider.SetError(grdTerms, "")

            End If


            If Trim(txtName.Text) = "" Then

                errProvider.SetError(txtName, "Please enter Terms Name")
                txtName.Focus()
                Return False
            Else
                errProvider.SetError(txtName, "")
            End If

            If lg_Edition <> 3 Then
                ' RowCount counts the filtered grid, so a set whose lines are all marked deleted
                ' counts as empty and fails this check.
                If grdTermsDetails.RowCount = 0 Then

                    errProvider.SetError(grdTermsDetails, "Please add the Terms")
                    Return False

                Else
                    errProvider.SetError(grdTermsDetails, "")
                End If
            End If

            Return True

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ls_SQL As String
            Dim ludt_Description As String

            ' Single quotes are doubled so the name stays inside the SQL string literal; for
            ' example O'Brien becomes O''Brien.
            If txtName.Text = "" Then
                ludt_Description = ""
            Else
                ludt_Description = Trim(txtName.Text.Replace("'", "''"))
            End If

            wb_SaveFailed = False
            ' The header is inserted first because InsertStatement returns its new id, which every
            ' line insert below needs as its tcID; the active flag is written as the numeric
            ' CheckState, 1 when checked and 0 when unchecked.
            wl_tcID = clsDataStore.Access.InsertStatement(" INSERT INTO Terms(tcName,tcIsActive) " & _
            " VALUES( '" & ludt_Description & "','" & chkIsActive.CheckState & "')")

            Dim Row As DataRow
            ' A new set has no stored lines, so only dirty rows not marked deleted are inserted; a
            ' line added and then removed before the first save is skipped.
            For Each Row In wodt_TermsDetails.Rows
                If Row("IsDirty") = True Then
                    Dim strTerms As String = CStr(Row("tdTerms"))
                    strTerms = Trim(strTerms.Replace("'", "''"))
                    If Row("IsDeleted") = False Then
                        ls_SQL = "INSERT INTO TermsDetails(tcID,tdTerm)" & _
                            " VALUES(" & wl_tcID & "," & "'" & strTerms & "')"
                        Dim lsTDID As Long = OAccessTransaction.InsertStatement(ls_SQL)
                        ' Storing the returned id in the row means that, if the row is kept, a
                        ' later edit updates this line instead of inserting it again.
                        Row("tdID") = lsTDID
                    End If
                End If
            Next
            MsgBox("Term Saved !", MsgBoxStyle.Information, "QuotationTracker")

        Catch ex As Exception

            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Returns the form to the new-set state, with wl_tcID 0, the box checked as active,
            ' all error marks gone and the lines emptied, then restores the add-based button
            ' rights that wp_Retrieve may have changed.
            wl_tcID = 0
            txtName.Clear()
            txtName.Focus()
            chkIsActive.CheckState = CheckState.Checked
            errProvider.SetError(txtName, "")
            errProvider.SetError(grdTermsDetails, "")
            errProvider.SetError(grdTerms, "")
            ' Clear keeps the columns and the grid binding, and the AutoIncrement counter on
            ' tdStaticID keeps climbing, so local keys stay unique.
            wodt_TermsDetails.Clear()
            wp_CheckRights()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

        Dim lcol_Temp As New Collection()
        Dim ls_SQL As String
        ' A separate transaction object is used so the header delete and the line delete commit or
        ' roll back together.
        Dim lao_Access As New clsDataStore.Access.Transaction()
        Me.Cursor = Cursors.WaitCursor

        Try

            If wl_tcID = 0 Then

                MsgBox("Please Select Terms to Delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(Me.grdTerms, "Please Select Terms to Delete")

            Else
                Dim ll_btn As Long = MsgBox("Do you wish to Delete the selected Terms?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_btn = vbYes Then

                    'Check the usage

                    'Check the terms is used in which modules

                    lcol_Temp.Add("SELECT COUNT(1) FROM QuotationHeader WHERE tcID=" & _
                    wl_tcID)

                    ' The counting query looks for quotations that use this set;
                    ' CanDeleteStatements decides from that collection whether deletion may go
                    ' ahead.
                    If clsDataStore.Access.CanDeleteStatements(lcol_Temp) Then

                        lao_Access.BeginTransaction()

                        ' Both deletes run inside the same transaction; an exception in either one
                        ' reaches the Catch below, which rolls both back.
                        ls_SQL = "DELETE FROM Terms WHERE tcID=" & wl_tcID
                        lao_Access.DeleteStatement(ls_SQL)


                        ls_SQL = "DELETE FROM TermsDetails WHERE tcID=" & wl_tcID
                        lao_Access.DeleteStatement(ls_SQL)

                        lao_Access.CommitTransaction()

                        MsgBox("Terms Deleted", MsgBoxStyle.Information, "QuotationTracker")

                        ' After a delete the form is cleared and the list reloaded, so the removed
                        ' set no longer appears.
                        wp_Clear()
                        wp_Fill()

                        wl_tcID = 0

                    Else

                        MsgBox("Could not delete Terms" & ControlChars.CrLf & "The Selected Terms is already used in one or more of the following modules:" & ControlChars.CrLf & wf_UsedInModules(), MsgBoxStyle.Critical, "QuotationTracker")
                    End If

                End If
            End If

        Catch ex As Exception

            lao_Access.RollbackTransaction()

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds the module list shown when a set is still in use: editions 4, 5 and 7 report " -
    ''' Quotation ", and edition 6 and any other edition report an empty string.
    ''' </summary>
    Private Function wf_UsedInModules() As String
        Dim ls_Message As String = ""
        Try

            Select Case lg_Edition
                Case 4 To 7

                    Select Case lg_Edition

                        Case 4, 7
                            ls_Message = " - Quotation "

                        Case 5

                            ls_Message = " - Quotation "


                    End Select

            End Select

            Return ls_Message

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Function

    ''' <summary>
    ''' Updates the header in place, then works through each dirty line: a deleted line with tdID
    ''' &gt; 0 is deleted, a deleted line with tdID 0 was never stored and is ignored, a live line
    ''' with tdID 0 is inserted, and a live line with tdID &gt; 0 is updated.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ls_SQL As String
            Dim ludt_Description As String

            If txtName.Text = "" Then

                ludt_Description = ""

            Else

                ludt_Description = Trim(txtName.Text.Replace("'", "''"))

            End If

            wb_SaveFailed = False
            ' wl_tcID is non-zero here because wp_Save calls this method only in that case.
            ls_SQL = " UPDATE Terms SET  tcName ='" & ludt_Description & "'" & _
            ", tcIsActive = '" & chkIsActive.CheckState & "'" & _
            " WHERE tcID = " & wl_tcID

            clsDataStore.Access.UpdateStatement(ls_SQL)

            Dim Row As DataRow
            For Each Row In wodt_TermsDetails.Rows
                If Row("IsDirty") = True Then
                    Dim strTerms As String = CStr(Row("tdTerms"))
                    strTerms = Trim(strTerms.Replace("'", "''"))
                    If Row("IsDeleted") = True Then
                        If Row("tdID") > 0 Then
                            Dim strSQL As String = "DELETE FROM TermsDetails WHERE tdID = " & Row("tdID")
                            OAccessTransaction.DeleteStatement(strSQL)
                        End If
                    Else
                        If Row("tdID") = 0 Then
                            ls_SQL = "INSERT INTO TermsDetails(tcID,tdTerm)" & _
                            " VALUES(" & wl_tcID & "," & "'" & strTerms & "')"
                            Dim lsTDID As Long = OAccessTransaction.InsertStatement(ls_SQL)
                            ' The new id goes back into the row so the line is updated, not
                            ' inserted again, if the set is saved once more without being
                            ' reloaded.
                            Row("tdID") = lsTDID
                        ElseIf Row("tdID") > 0 Then
                            ' The UPDATE also rewrites tcID, tying the line to the current header
                            ' along with its text.
                            ls_SQL = "UPDATE TermsDetails" & _
                            " SET tcID = " & wl_tcID & "," & _
                                " tdTerm = " & "'" & strTerms & "' " & _
                            " WHERE tdID = " & Row("tdID") & " "
                            OAccessTransaction.UpdateStatement(ls_SQL)
                        End If
                    End If
                End If
            Next
            MsgBox("Terms Saved !", MsgBoxStyle.Information, "QuotationTracker")

        Catch ex As Exception

            wb_SaveFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Try
            wp_Fill_TermsGrid()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim ldt_Temp As New DataTable

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ls_SQL As String

            Me.Cursor = Cursors.WaitCursor
            ' Once a stored set is loaded, Save follows the edit right instead of the add right,
            ' and Delete follows the delete right.
            btnSave.Enabled = wo_ModuleRights.CanEdit
            btnDelete.Enabled = wo_ModuleRights.canDelete
            ls_SQL = " SELECT * " & _
                    "FROM Terms" & _
                    " WHERE tcID=" & wl_tcID

            ldt_Temp = clsDataStore.Access.FillStatement(ls_SQL)

            If ldt_Temp.Rows.Count > 0 Then

                ' A null name shows as an empty box and a null active flag as unchecked, so a
                ' header with missing values still loads.
                If ldt_Temp.Rows(0).IsNull("tcName") Then
                    txtName.Text = ""

                Else

                    txtName.Text = CStr(ldt_Temp.Rows(0).Item("tcName"))

                End If

                If ldt_Temp.Rows(0).IsNull("tcIsActive") Then

                    chkIsActive.CheckState = CheckState.Unchecked

                Else

                    chkIsActive.Checked = CBool(ldt_Temp.Rows(0).Item("tcIsActive"))

                End If


            End If


            ' The lines come back in the same shape as the local table, with tdTerm renamed to
            ' tdTerms and both flags set to 0 (false), so nothing is dirty until the user edits;
            ' ordering by tdID keeps stored order.
            ls_SQL = "SELECT tdID,tcID,tdTerm AS [tdTerms]" & _
                ",0 As IsDeleted" & _
                ", 0 AS IsDirty" & _
                " FROM TermsDetails " & _
                " WHERE tcID =" & wl_tcID & _
                " ORDER BY tdID "

            ' Clearing before the fill keeps lines from the previously picked set from mixing in;
            ' tdStaticID is not in the query, so each loaded row gets a fresh local key from the
            ' AutoIncrement column.
            wodt_TermsDetails.Clear()
            clsDataStore.Access.FillStatement(ls_SQL, wodt_TermsDetails)
            grdTermsDetails.DataSource = wodt_TermsDetails

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

            ' The header table is only used to copy values into the controls, so it is disposed
            ' even when loading fails.
            ldt_Temp.Dispose()

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        Try

            wp_Clear()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer
        ' Both the toolbar and the lines context menu use the same custom renderer.
        cmsTerms.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try

            wp_Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub


    Private Sub wp_Close()

        Try

            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Try

            wp_Search()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Filters the header list by name; a search string with forbidden characters is marked on the
    ''' box and the search stops before any query is built.
    ''' </summary>
    Private Sub wp_Search()

        Dim lo_Builder As New ClsConditionBuilder()

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Check Invalid String
            If HasSpecialChr(txtSearchName.Text) Then
                errProvider.SetError(Me.txtSearchName, "A search string cannot contain any of the following characters:" & ControlChars.CrLf & "',*,[,]")
                Exit Sub

            Else
                errProvider.SetError(Me.txtSearchName, "")
            End If

            Dim ls_SQL As String

            ls_SQL = "select tcID,tcName " & _
            " FROM Terms "

            lo_Builder.BaseQuery = ls_SQL

            If txtSearchName.Text <> "" Then

                ' The name condition is added only when the box is not empty, so an empty search
                ' returns all sets, as wp_ShowAll does.
                lo_Builder.Add("tcName", ClsConditionBuilder.ComparisionOperator.Contains _
                , ClsConditionBuilder.DataType.StringType, txtSearchName.Text.Replace("'", "''"), Nothing, True)

            End If

            ls_SQL = lo_Builder.GetQuery()

            ' The ordering is appended after the builder's query, so any WHERE it adds comes first
            ' and the newest sets still show first.
            ls_SQL = ls_SQL & "  ORDER BY tcID DESC"

            grdTerms.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            ' No row is left selected after a search, so a set is loaded only when the user clicks
            ' one.
            grdTerms.ClearSelection()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

            Me.Cursor = Cursors.Arrow


        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try

            wp_ShowAll()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub
    Private Sub wp_ShowAll()

        Try

            wp_Fill_TermsGrid()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click

        Try

            wp_ShowSearch()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub
    Private Sub wp_ShowSearch()

        Try
            ' The same button both opens and closes the search panel; when it opens, it is
            ' expanded and placed 600 pixels left of the toolbar's right edge and 10 pixels below
            ' its top.
            ultraSearchBox.Visible = Not ultraSearchBox.Visible

            If ultraSearchBox.Visible Then
                ultraSearchBox.Expanded = True
                ultraSearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub
    ''' <summary>
    ''' Point inside the search panel where a left-button drag started, in the panel's own
    ''' coordinates.
    ''' </summary>
    Dim ll_mloc As Point

    Private Sub ultraSearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchBox.MouseDown

        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


    End Sub

    Private Sub ultraSearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ultraSearchBox.MouseMove

        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Moves the panel by how far the cursor has moved from the grab point; grabbed at
                ' (20, 5) with the cursor now at (30, 8), the panel shifts by (10, 3), which puts
                ' the grab point back under the cursor.
                ultraSearchBox.Location += e.Location - ll_mloc
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Private Sub btnMnuTerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMnuTerms.Click

        Try

            cmsTerms.Show(btnMnuTerms, 10, 15)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub grdTermsDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTermsDetails.MouseDown

        Dim lp_mouse As Point
        lp_mouse = New Point

        Me.Cursor = Cursors.WaitCursor

        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then

                lp_mouse.X = e.X
                lp_mouse.Y = e.Y
                ' The context menu opens at the right-click point, given in the grid's
                ' coordinates.
                cmsTerms.Show(grdTermsDetails, lp_mouse)
                lp_mouse = New Point

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            wp_Save()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' After either path, unless the save fails, the id is reset, the list is reloaded and the form is cleared, so a saved
    ''' set must be selected again to be edited.
    ''' </summary>
    Private Sub wp_Save()

        Try

            ' Nothing is written unless validation passes; wf_Isvalid has already marked the
            ' failing control.
            If wf_Isvalid() Then

                ' wl_tcID decides the path: 0 inserts a new header with its lines, any other value
                ' updates the selected header.
                If wl_tcID = 0 Then

                    wp_Add()

                Else

                    wp_Edit()

                End If
                ' On a failed write the form is left as it is, so the user's name and lines are
                ' not lost and the save can be tried again.
                If wb_SaveFailed Then Exit Sub

                wl_tcID = 0
                wp_Fill()
                wp_Clear()


            End If


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub grdTerms_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTerms.CellClick

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Clicking an empty grid does nothing, because there is no current row to read an id
            ' from.
            If grdTerms.RowCount = 0 Then

                Exit Try

            End If

            ' The id comes from hidden column 0 of the clicked row, and wp_Retrieve then loads
            ' that set into the form.
            wl_tcID = CInt(Me.grdTerms(0, grdTerms.CurrentRow.Index).Value)

            wp_Retrieve()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try

            wp_Delete()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub tsmTermsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTermsAdd.Click

        Try

            wp_Add_Terms()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub wp_Add_Terms()

        Me.Cursor = Cursors.WaitCursor

        Dim frm_TermsDetails As New frmTermsDetails

        Try
            ' staticID 0 tells the dialog no existing line is selected, unlike wp_Edit_Terms,
            ' which passes the current line's tdStaticID; both pass the form's lines table.
            frm_TermsDetails.staticID() = 0
            frm_TermsDetails.Terms = wodt_TermsDetails



            frm_TermsDetails.ShowDialog()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

            frm_TermsDetails.Dispose()
            frm_TermsDetails = Nothing

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmTermsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTermsDelete.Click

        Try

            wp_Delet_TermsDetails()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Removes a line only in memory: it marks the row deleted and dirty, the RowFilter then hides
    ''' it, and the database row is deleted when the set is saved through wp_Edit.
    ''' </summary>
    Private Sub wp_Delet_TermsDetails()

        Me.Cursor = Cursors.WaitCursor
        Dim lcol_Temp As New Collection()

        Try

            If grdTermsDetails.RowCount = 0 Then
                errProvider.SetError(grdTermsDetails, "No Term Details found to Delete")
                MsgBox("Please Select a Term Details To Delete", MsgBoxStyle.Exclamation)
                GoTo errExit
            End If

            ' The grid row is mapped back to its table row through tdStaticID, the primary key, so
            ' the right row is found even while deleted rows are filtered out of view.
            Dim lstdstaticID As Long = CLng(grdTermsDetails.CurrentRow.Cells("tdStaticID").Value)
            wodt_TermsDetails.Rows.Find(lstdstaticID)("IsDeleted") = True
            wodt_TermsDetails.Rows.Find(lstdstaticID)("IsDirty") = True

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

        End Try

errExit:

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmTermsEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTermsEdit.Click

        Try

            wp_Edit_Terms()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub wp_Edit_Terms()

        Me.Cursor = Cursors.WaitCursor

        Dim ldr_TermsDetail As DataRow
        Dim frmTermsDetails As New frmTermsDetails

        Try
            If grdTermsDetails.RowCount = 0 Then
                errProvider.SetError(grdTermsDetails, "No Term Details found to Edit")
                MsgBox("Please Select a Term Details To Edit", MsgBoxStyle.Exclamation)
                GoTo errExit
            End If

            ' The dialog gets the local key of the current line so it can find that row in the
            ' same lines table.
            frmTermsDetails.staticID = CLng(grdTermsDetails.CurrentRow.Cells("tdStaticID").Value)
            frmTermsDetails.Terms = wodt_TermsDetails
            frmTermsDetails.ShowDialog()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally

            ldr_TermsDetail = Nothing
            frmTermsDetails.Dispose()
            frmTermsDetails = Nothing

        End Try

errExit:

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiCreateCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCreateCopy.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            wp_CreateCopy()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Turns the loaded set into a new one: with wl_tcID set to 0 and every line given tdID 0 and
    ''' marked dirty, the next save goes through wp_Add and inserts a new header plus copies of all
    ''' lines that are not marked deleted, while the original set stays as it was.
    ''' </summary>
    Private Sub wp_CreateCopy()

        Me.Cursor = Cursors.WaitCursor
        Dim ldr_TermsDetail As DataRow

        Try

            If wl_tcID = 0 Then

                MsgBox("Please select quotation to create a copy", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub

            End If

            wl_tcID = 0
            ' The prefix tells the copy apart from its source; for a set named Standard the name
            ' becomes "Copy - Standard" before it is saved.
            txtName.Text = "Copy - " & txtName.Text

            For Each ldr_TermsDetail In wodt_TermsDetails.Rows
                ldr_TermsDetail.Item("tdID") = 0
                ldr_TermsDetail.Item("IsDirty") = True
            Next

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
        End Try

    End Sub

#Region " Close Button Events "

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ultraSearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The close label turns red while the pointer is over it and goes back to black when the
    ''' pointer leaves.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
End Class
