''' <summary>
''' Lets the user create, rename, copy and delete access profiles, and set per-module rights for
''' each one (view, add, edit, delete, print, cancel, export). The profile-name grid lists profiles.
''' Clicking a profile stores its ID in lw_profID and reloads the details grid, with one row per
''' active module and that profile's rights. wp_Save sends lw_profID = 0 to wp_Add and any other
''' value to wp_Edit; each runs the profile statement and the per-row rights statements inside the
''' one transaction held in oSQLTrans. ws_Selection is the module filter, chosen by edition and
''' license on load; lw_rowCount is the last row index the Select All check boxes walk. bw_Add,
''' bw_Modify and bw_Delete decide which buttons are enabled.
''' </summary>
Public Class frmProfileRights : Implements ITransaction

    ''' <summary>
    ''' Rebuilt from scratch by each wp_DataTable call, so any earlier table is dropped.
    ''' </summary>
    Dim dt_ProfDetail As DataTable 'DataTable
    ''' <summary>
    ''' ID of the profile being edited; 0 means no saved profile is selected, and a save then
    ''' inserts a new one. Because it is Int64, the checks written as "= Nothing" or "&lt;&gt;
    ''' Nothing" compare against 0.
    ''' </summary>
    Private lw_profID As Int64 = 0
    ''' <summary>
    ''' Zero-based index of the last module row, set by wp_GetRowCount; the Select All handlers loop
    ''' from 0 to this value inclusive.
    ''' </summary>
    Private lw_rowCount As Int64
    ''' <summary>
    ''' These three flags are passed to wf_CheckModuleRights and then read to enable or disable New,
    ''' Save and Delete.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' SQL fragment starting with " AND" that is appended to every Modules query, so the row count
    ''' and the details grid use the same module set. It stays Nothing, which concatenates as an
    ''' empty string, when no edition case matches.
    ''' </summary>
    Private ws_Selection As String

    ''' <summary>
    ''' Transaction shared by wp_Add, wp_Edit and the two detail helpers, so the profile row and all
    ''' of its rights rows commit or roll back together.
    ''' </summary>
    Dim oSQLTrans As New clsDataStore.Access.Transaction
    Function wf_Isvalid() As Boolean Implements ITransaction.wf_IsValid

    End Function

    Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' A blank or all-space name is rejected before any transaction is opened, so the Catch
            ' never has to roll back a transaction that was never started.
            If Trim(Me.txtProfile.Text) = "" Then
                MsgBox("Please enter a Profile Name", MsgBoxStyle.Critical, "QuotationTracker")
                errProfile.SetError(txtProfile, "Please enter a Profile Name")
            Else
                oSQLTrans.BeginTransaction()
                Dim ls_SQL As String

                ls_SQL = "INSERT INTO Profile(profName) VALUES('" & Trim(Me.txtProfile.Text.Replace("'", "''")) & "')"

                ' The value returned by the insert is kept as the new profile's ID;
                ' wp_AddProfileDetails writes it into every ProfileRights row, so it must be set
                ' before that call.
                lw_profID = oSQLTrans.InsertStatement(ls_SQL)
                ls_SQL = Nothing

                txtProfile.Focus()

                ' Any failure in the detail inserts is rethrown to the Catch below, which rolls
                ' back the Profile insert too.
                wp_AddProfileDetails()

                oSQLTrans.CommitTransaction()

                ' wp_Clear resets lw_profID to 0 after the commit, so the grids reload for a blank
                ' new profile and the next save is an insert again.
                wp_Clear()
                wp_FillGridProfileName()
                wp_FillGridProfileDetails()
                wp_AddDataTableStyles()
                MsgBox("Profile Saved.", MsgBoxStyle.Information, "QuotationTracker")
            End If
        Catch ex As Exception
            oSQLTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one ProfileRights row for every row in the details grid, under the profile ID
    ''' already in lw_profID. It must run inside the transaction opened by the caller.
    ''' </summary>
    Private Sub wp_AddProfileDetails()

        Try
            Dim lw_prID As Int64
            Dim ls_SQL As String

            For Each ldtr_Row As DataGridViewRow In grdProfileDetails.Rows

                ' Cell positions follow the SELECT in wp_FillGridProfileDetails: 0 is modID, and 2
                ' to 8 are View, Add, Edit, Delete, Print, Cancel and Export. The column list here
                ' must keep that order. Each rights cell goes through ClsValueParser.BooleanValue
                ' before it is placed in the statement.
                ls_SQL = "INSERT INTO ProfileRights (profID,modID,prCanView,prCanAdd,prCanEdit, " & _
                                "prCanDelete,prCanPrint,prCanCancel,prCanExport) values(" & lw_profID & "," & "" & ldtr_Row.Cells(0).Value & "," & _
                                ClsValueParser.BooleanValue(ldtr_Row.Cells(2).Value) & "," & "" & _
                                ClsValueParser.BooleanValue(ldtr_Row.Cells(3).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(4).Value) & "," & "" & _
                                ClsValueParser.BooleanValue(ldtr_Row.Cells(5).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(6).Value) & "," & "" & _
                                ClsValueParser.BooleanValue(ldtr_Row.Cells(7).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(8).Value) & ")"

                oSQLTrans.InsertStatement(ls_SQL)

            Next
            lw_prID = Nothing
            ls_SQL = Nothing
        Catch ex As Exception
            ' Rethrown so that wp_Add's handler performs the rollback and shows the message.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Empties the name box, clears error markers and lw_profID, and unchecks every Select All box.
    ''' An uncheck that changes a box's state fires its CheckedChanged handler, which writes False
    ''' into that column of the current grid. Button states are then reapplied through
    ''' wp_CheckRightsOnLoad.
    ''' </summary>
    Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            Me.txtProfile.Clear()
            errProfile.SetError(Me.grdProfileName, "")
            errProfile.SetError(Me.txtProfile, "")

            lw_profID = 0

            txtProfile.Focus()
            chkAdd.CheckState = CheckState.Unchecked
            chkCanCancel.CheckState = CheckState.Unchecked
            chkModify.CheckState = CheckState.Unchecked
            chkDelete.CheckState = CheckState.Unchecked
            chkPrint.CheckState = CheckState.Unchecked
            chkView.CheckState = CheckState.Unchecked
            chkcanExport.CheckState = CheckState.Unchecked
            wp_CheckRightsOnLoad()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected profile and its rights after a reference check and a confirmation. The
    ''' local oSQLTrans declared next shadows the form's field, so this delete runs in its own
    ''' transaction.
    ''' </summary>
    Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim oSQLTrans As New clsDataStore.Access.Transaction
        Try
            ' The Employee reference check runs only when a profile is selected. btnDelete_Click
            ' already refuses lw_profID = 0 before calling this.
            If lw_profID <> Nothing Then
                ' wf_CheckbeforeDelete also returns False when its query throws, because a VB
                ' function that never reaches a Return gives the default False; the delete then
                ' stops.
                If wf_CheckbeforeDelete() = False Then Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to Delete this Profile ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                oSQLTrans.BeginTransaction()
                Dim ls_SQL As String

                ' Child rights rows are removed before the parent Profile row, inside one
                ' transaction.
                ls_SQL = "DELETE FROM ProfileRights WHERE profID = " & lw_profID
                oSQLTrans.DeleteStatement(ls_SQL)

                ls_SQL = "DELETE FROM Profile WHERE profID  = " & lw_profID
                oSQLTrans.DeleteStatement(ls_SQL)
                oSQLTrans.CommitTransaction()
                ' Reset only after a successful commit. btnDelete_Click reads this value to tell
                ' whether the delete actually happened; a "No" answer or an exception leaves the
                ' ID unchanged.
                lw_profID = 0

                wp_FillGridProfileName()
                wp_FillGridProfileDetails()

                ls_SQL = Nothing
            Else
                Exit Sub
            End If

        Catch ex As Exception
            oSQLTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Renames the selected profile and saves every grid row's rights in one transaction. wp_Save
    ''' routes here whenever lw_profID is non-zero.
    ''' </summary>
    Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            If Trim(txtProfile.Text) = "" Then
                MsgBox("Please enter a Profile Name", MsgBoxStyle.Critical, "QuotationTracker")
                ' The error marker goes on the profile-name grid here, while wp_Add puts it on the
                ' text box.
                errProfile.SetError(grdProfileName, "Please enter a Profile Name")
            Else
                oSQLTrans.BeginTransaction()
                Dim ls_SQL As String
                ls_SQL = "UPDATE Profile SET profName = '" & Trim(Me.txtProfile.Text.Replace("'", "''")) & "' where profID = " & lw_profID
                oSQLTrans.UpdateStatement(ls_SQL)
                ls_SQL = Nothing

                txtProfile.Focus()


                wp_EditProfileDetails()

                oSQLTrans.CommitTransaction()

                ' The name grid is refreshed before wp_Clear resets lw_profID to 0, so the details
                ' grid that loads afterwards shows a blank profile rather than the one just saved.
                wp_FillGridProfileName()
                wp_Clear()
                wp_FillGridProfileDetails()
                wp_AddDataTableStyles()
                MsgBox("Profile Saved !", MsgBoxStyle.Information, "QuotationTracker")
            End If
        Catch ex As Exception
            oSQLTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Saves each details-grid row for lw_profID. Cell 9 holds prID from the LEFT JOIN and decides
    ''' between inserting and updating. It must run inside the caller's transaction.
    ''' </summary>
    Private Sub wp_EditProfileDetails()
        Try

            Dim lw_prID As Int64
            Dim ls_SQL, ls_SQLIns As String
            For Each ldtr_Row As DataGridViewRow In grdProfileDetails.Rows
                ' prID is DBNull when the profile has no ProfileRights row for that module yet,
                ' for example a module that became active after the profile was saved. That row is
                ' inserted instead of updated.
                If IsDBNull(ldtr_Row.Cells(9).Value) = True Then
                    ls_SQL = "INSERT INTO ProfileRights (profID,modID,prCanView,prCanAdd,prCanEdit, " & _
                "prCanDelete,prCanPrint,prCanCancel,prCanExport) values(" & lw_profID & "," & "" & ldtr_Row.Cells(0).Value & "," & _
                ClsValueParser.BooleanValue(ldtr_Row.Cells(2).Value) & "," & "" & _
                ClsValueParser.BooleanValue(ldtr_Row.Cells(3).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(4).Value) & "," & "" & _
                ClsValueParser.BooleanValue(ldtr_Row.Cells(5).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(6).Value) & "," & "" & _
                ClsValueParser.BooleanValue(ldtr_Row.Cells(7).Value) & "," & ClsValueParser.BooleanValue(ldtr_Row.Cells(8).Value) & ")"

                    oSQLTrans.InsertStatement(ls_SQL)
                Else
                    ' Existing rows are updated by their own prID. A rights cell holding DBNull is
                    ' passed to ClsFieldParser.FieldIsBoolean as 0, so an unset cell is saved as
                    ' not granted.
                    ls_SQLIns = "UPDATE ProfileRights SET " & _
                                                               ClsFieldParser.FieldIsBoolean("prCanView", IIf(IsDBNull(ldtr_Row.Cells(2).Value), 0, ldtr_Row.Cells(2).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanAdd", IIf(IsDBNull(ldtr_Row.Cells(3).Value), 0, ldtr_Row.Cells(3).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanEdit", IIf(IsDBNull(ldtr_Row.Cells(4).Value), 0, ldtr_Row.Cells(4).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanDelete", IIf(IsDBNull(ldtr_Row.Cells(5).Value), 0, ldtr_Row.Cells(5).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanPrint", IIf(IsDBNull(ldtr_Row.Cells(6).Value), 0, ldtr_Row.Cells(6).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanCancel", IIf(IsDBNull(ldtr_Row.Cells(7).Value), 0, ldtr_Row.Cells(7).Value), ClsFieldParser.ComparisionOperator.Equals) & "," & _
                                                               ClsFieldParser.FieldIsBoolean("prCanExport", IIf(IsDBNull(ldtr_Row.Cells(8).Value), 0, ldtr_Row.Cells(8).Value), ClsFieldParser.ComparisionOperator.Equals) & _
                                                               " WHERE " & "prID = " & ldtr_Row.Cells(9).Value
                    oSQLTrans.UpdateStatement(ls_SQLIns)
                End If
            Next
            lw_prID = Nothing
            ls_SQLIns = Nothing
            ls_SQL = Nothing
        Catch ex As Exception
            ' Rethrown so that wp_Edit rolls back the name update along with the partial detail
            ' changes.
            Throw ex
        End Try
    End Sub
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Returns True only when clsDataStore.Access.CanDeleteStatements accepts the Employee count
    ''' query for this profile. On False it shows the "mapped to User(s)" message itself, so callers
    ''' only need to exit.
    ''' </summary>
    Private Function wf_CheckbeforeDelete() As Boolean
        Dim lcol_Tables As New Collection
        Dim ls_SQLSelect As String

        Try
            ls_SQLSelect = "SELECT count(profID) FROM Employee WHERE profID = " & lw_profID
            ' The queries are handed over as a Collection, so more reference checks can be added
            ' as further SELECT count statements.
            lcol_Tables.Add(ls_SQLSelect)
            Dim lb_val As Boolean = clsDataStore.Access.CanDeleteStatements(lcol_Tables)
            If lb_val = False Then
                MsgBox("This profile cannot be deleted since it has been mapped to User(s).", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' The form title is set again through BasCommon.gp_SetFormTitle on every client-size change,
    ''' not just once at load.
    ''' </summary>
    Private Sub frmProfileRights_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            BasCommon.gp_SetFormTitle(Me, "Profile Rights")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmProfileRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim lw_Ans As Int64
            ' Escape asks for confirmation before closing; any other answer leaves the form open.
            If e.KeyValue = Keys.Escape Then
                lw_Ans = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If lw_Ans = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If

            ' Ctrl+N and Ctrl+S run only when the matching button is enabled and visible, so the
            ' shortcuts obey the same rights that wp_CheckRightsOnLoad applies to the buttons.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If Me.btnNew.Enabled = True And Me.btnNew.Visible = True Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.S
                        If Me.btnSave.Enabled = True And Me.btnSave.Visible = True Then
                            wp_Save()
                        End If

                End Select
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The order matters here. wp_SetControlEdition must set ws_Selection before the details grid
    ''' and the row count query it. wp_AddDataTableStyles must come after both grids are bound,
    ''' because it addresses their columns by index.
    ''' </summary>
    Private Sub frmProfileRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Icon = My.Resources.ST_Bg_Icon
            ' The empty title is replaced by gp_SetFormTitle through the ClientSizeChanged
            ' handler.
            Me.Text = ""
            wp_SetControlEdition()

            wp_CheckRightsOnLoad()

            wp_FillGridProfileName()
            wp_FillGridProfileDetails()
            wp_GetRowCount()
            wp_DataTable()
            wp_AddDataTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmProfileRights_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared ObjectForm reference to this form, so the next request for the
            ' form finds no instance held.
            ObjectForm.ObjFrmProfileRights = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads profile IDs and names, in name order, into the name grid. Which profile IDs are left
    ''' out depends on lg_Edition, and the Enterprise edition lists every profile.
    ''' </summary>
    Private Sub wp_FillGridProfileName()
        Dim ls_Component As String = ""
        Try
            Select Case lg_Edition
                Case EnumEdition.Professional
                    ls_Component = "SELECT profID,profName FROM Profile WHERE profID NOT IN(14,15) "
                Case EnumEdition.Standard, EnumEdition.SwitchToProf

                    ls_Component = "SELECT profID,profName FROM Profile  WHERE profID NOT IN(14,16) "

                Case EnumEdition.Enterprise
                    ls_Component = "SELECT profID,profName FROM Profile "
            End Select
            ls_Component += " Order by profname"
            grdProfileName.DataSource = clsDataStore.Access.FillStatement(ls_Component)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the count of active modules passing ws_Selection, minus one, as the last grid index.
    ''' For example, 12 matching modules give lw_rowCount = 11, and the Select All loops visit rows
    ''' 0 through 11. It depends on ws_Selection being set first.
    ''' </summary>
    Private Sub wp_GetRowCount()
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT COUNT(modID) FROM Modules WHERE modIsActive=1" & ws_Selection
            lw_rowCount = clsDataStore.Access.GetSingleValue(ls_SQL)
            lw_rowCount = lw_rowCount - 1
            ls_SQL = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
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

    ''' <summary>
    ''' Selecting a profile copies its ID (column 0) and name (column 1) into the form state and
    ''' reloads its rights, so the next save goes to wp_Edit.
    ''' </summary>
    Private Sub grdProfileName_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProfileName.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnGridClick()
            lw_profID = CInt(grdProfileName.Item(0, grdProfileName.CurrentRow.Index).Value)
            Me.txtProfile.Text = grdProfileName.Item(1, grdProfileName.CurrentRow.Index).Value
            wp_FillGridProfileDetails()
            wp_DataTable()
            wp_AddDataTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Save follows bw_Modify once an existing profile is picked. When gl_ProfileID is -1, the
    ''' button states are left as they are.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify Then
                    Me.btnSave.Enabled = True
                ElseIf Not bw_Modify Then
                    Me.btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every active module that passes ws_Selection, exactly once, whether or not the profile
    ''' has rights for it. The subquery narrows ProfileRights to lw_profID before the LEFT JOIN, so
    ''' modules with no row show DBNull rights and a DBNull prID. Columns 0 to 9 are read by
    ''' position in the save, style and Select All code.
    ''' </summary>
    Private Sub wp_FillGridProfileDetails()
        Try
            Dim ls_SQL As String = "SELECT Modules.modID, Modules.modName, " & _
                                " ProfileRights.prCanView,ProfileRights.prCanAdd, " & _
                                " ProfileRights.prCanEdit, ProfileRights.prCanDelete, ProfileRights.prCanPrint, ProfileRights.prCanCancel,prCanExport, ProfileRights.prID " & _
                                " FROM Modules LEFT JOIN " & _
                                " (SELECT * FROM ProfileRights WHERE profID=" & lw_profID & ") ProfileRights" & _
                                " ON Modules.modID = ProfileRights.modID" & _
                                " WHERE Modules.modIsActive=1 " & ws_Selection & _
                                " ORDER BY Modules.modName"

            grdProfileDetails.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Chooses insert or update from lw_profID alone: 0 gives a new profile, and any other value
    ''' edits that profile.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If lw_profID = Nothing Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' With gl_ProfileID -1 nothing is changed. Otherwise bw_Add sets New and Save first, the
    ''' second check can only override Save when both flags agree, and bw_Delete sets Delete. For
    ''' example, Add true with Modify false leaves Save enabled from the first check. Add false with
    ''' Modify true leaves it disabled, since neither branch of the second check matches.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                wf_CheckModuleRights(MODULES.ETP_PROFILE_RIGHTS, Me.bw_Add, Me.bw_Modify, Me.bw_Delete)
                If Not bw_Add Then
                    Me.btnNew.Enabled = False
                    Me.btnSave.Enabled = False
                ElseIf bw_Add Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                If Not bw_Modify And Not bw_Add Then
                    Me.btnSave.Enabled = False
                ElseIf bw_Modify And bw_Add Then
                    Me.btnSave.Enabled = True
                End If

                If Not bw_Delete Then
                    Me.btnDelete.Enabled = False
                ElseIf bw_Delete Then
                    Me.btnDelete.Enabled = True
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Creates a fresh nine-column table of module ID, name, rights flags and profile ID, with
    ''' typed defaults (0, empty string, False). It runs after each details-grid reload.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            dt_ProfDetail = New DataTable
            ' Add some columns
            With dt_ProfDetail.Columns.Add
                .ColumnName = "modId"
                .DataType = GetType(Int64)
                .DefaultValue = 0
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "modName"
                .DataType = GetType(String)
                .DefaultValue = ""
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanAdd"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanEdit"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanDelete"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanView"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With

            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanPrint"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "prCanCancel"
                .DataType = GetType(Boolean)
                .DefaultValue = False
            End With
            With dt_ProfDetail.Columns.Add
                .ColumnName = "profID"
                .DataType = GetType(Int64)
                .DefaultValue = 0
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Must run after grdProfileDetails has at least ten columns and grdProfileName has at least
    ''' two, since both are addressed by index. Column 0 (modID) and column 9 (prID) are hidden but
    ''' still read when saving. The Cancel column 7 is hidden too, yet chkCanCancel still writes to
    ''' it.
    ''' </summary>
    Private Sub wp_AddDataTableStyles()
        Try
            Me.grdProfileDetails.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            Me.grdProfileName.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdProfileDetails
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Module Name"
                .Columns(1).Width = 240
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).ReadOnly = True


                .Columns(2).HeaderText = "CanView"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The columns get Name values as well as header text, so they can also be found by
                ' name.
                .Columns(2).Name = "CanView"

                .Columns(3).HeaderText = "CanAdd"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).Name = "CanAdd"

                .Columns(4).HeaderText = "CanEdit"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(4).Name = "CanEdit"

                .Columns(5).HeaderText = "CanDelete"
                .Columns(5).Width = 100
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).Name = "CanDelete"

                .Columns(6).HeaderText = "CanPrint"
                .Columns(6).Width = 100
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).Name = "CanPrint"

                .Columns(7).Visible = False
                .Columns(7).HeaderText = "CanCancel"
                .Columns(7).Width = 105
                .Columns(7).Resizable = DataGridViewTriState.False
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(7).Name = "CanCancel"

                .Columns(8).HeaderText = "CanExport"
                .Columns(8).Width = 105
                .Columns(8).Resizable = DataGridViewTriState.False
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(8).Name = "CanExport"

                .Columns(9).Visible = False

            End With

            With grdProfileName
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Profile Name"
                .Columns(1).Resizable = DataGridViewTriState.True
                ' The fixed width lets the single visible name column fill the grid without
                ' resizing at runtime.
                .Columns(1).Width = 913
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Sets ws_Selection, the list of module IDs to leave out, from lg_Edition and lg_LicenseType.
    ''' The SemiRent list and the other license's list differ for each edition. The Professional,
    ''' Standard and SwitchToProf editions also hide the tsddbMore drop-down.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case EnumEdition.Professional
                    If lg_LicenseType = EnumLicense.SemiRent Then
                        ws_Selection = " AND Modules.ModID NOT IN(3,5,7,9,10,11,12,13,17,18,19,20,21,22,27,28,29,31,32,33,34,35,36,37,38,39,40,41,42,43,44,46,47,48,49,50,51,52,53,54,56,57,58,59,60,61,62,63,67,68,70,71,72,73,74,76,77,78,79,80,81,82,83,84)"
                    Else
                        ws_Selection = " AND Modules.ModID NOT IN(3,5,7,9,10,11,12,13,17,18,19,20,22,27,28,29,31,32,33,34,35,36,37,38,39,40,41,42,43,44,46,47,48,49,50,51,52,53,54,56,57,58,59,60,61,62,63,67,68,70,71,72,73,74,76,77,78,79,80,81,82,83,84)"
                    End If
                    tsddbMore.Visible = False
                Case EnumEdition.Standard, EnumEdition.SwitchToProf
                    If lg_LicenseType = EnumLicense.SemiRent Then
                        ws_Selection = " AND Modules.ModID NOT IN(3,7,9,10,11,12,13,17,20,21,22,27,28,31,32,34,35,36,38,39,41,43,44,46,47,48,49,50,51,52,53,56,57,58,59,60,61,62,63,67,71,72,73,74,76,77,78,79,80,81,82,83,84)"
                    Else
                        ws_Selection = " AND Modules.ModID NOT IN(3,7,9,10,11,12,13,17,20,22,27,28,31,32,34,35,36,38,39,41,43,44,45,46,47,48,49,50,51,52,53,56,57,58,59,60,61,62,63,67,71,72,73,74,76,77,78,79,80,81,82,83,84)"
                    End If
                    tsddbMore.Visible = False
                Case EnumEdition.Enterprise
                    If lg_LicenseType = EnumLicense.SemiRent Then
                        ws_Selection = " AND Modules.ModID NOT IN(7,9,10,11,12,13,17,20,21,22,27,28,31,32,34,35,36,38,39,41,42,43,44,46,47,48,49,52,53,58,59,60,61,67,71,72,73,76,81,83,84)"
                    Else
                        ws_Selection = " AND Modules.ModID NOT IN(7,9,10,11,12,13,17,20,22,27,28,32,34,35,36,38,39,41,43,44,46,47,48,49,52,53,56,57,58,59,60,61,67,71,72,73,76,81,83,84)"

                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Each Select All box writes the string "True" or "False" into its grid column for rows 0 to
    ''' lw_rowCount. The caption stays "Select All" in both states, and the Indeterminate state
    ''' changes nothing. The other Select All handlers below follow this same pattern for their own
    ''' columns.
    ''' </summary>
    Private Sub chkView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkView.CheckedChanged
        Dim intindex As Int64
        Try
            If chkView.CheckState = CheckState.Checked Then
                chkView.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(2).Value = "True"
                Next
            ElseIf chkView.CheckState = CheckState.Unchecked Then
                chkView.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(2).Value = "False"
                Next
            End If
            intindex = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the CanAdd column (cell 3).
    ''' </summary>
    Private Sub chkAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdd.CheckedChanged
        Dim intindex As Int64
        Try
            If chkAdd.CheckState = CheckState.Checked Then
                chkAdd.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(3).Value = "True"
                Next
            ElseIf chkAdd.CheckState = CheckState.Unchecked Then
                chkAdd.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(3).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the CanEdit column (cell 4), driven by chkModify.
    ''' </summary>
    Private Sub chkModify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkModify.CheckedChanged
        Dim intindex As Int64
        Try
            If chkModify.CheckState = CheckState.Checked Then
                chkModify.Text = "Select All"

                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(4).Value = "True"
                Next
            ElseIf chkModify.CheckState = CheckState.Unchecked Then
                chkModify.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(4).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the CanDelete column (cell 5).
    ''' </summary>
    Private Sub chkDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelete.CheckedChanged
        Dim intindex As Int64
        Try
            If chkDelete.CheckState = CheckState.Checked Then
                chkDelete.Text = "Select All"

                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(5).Value = "True"
                Next
            ElseIf chkDelete.CheckState = CheckState.Unchecked Then
                chkDelete.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(5).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the CanPrint column (cell 6).
    ''' </summary>
    Private Sub chkPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrint.CheckedChanged
        Dim intindex As Int64
        Try
            If chkPrint.CheckState = CheckState.Checked Then
                chkPrint.Text = "Select All"

                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(6).Value = "True"
                Next
            ElseIf chkPrint.CheckState = CheckState.Unchecked Then
                chkPrint.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(6).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for column 7, which wp_AddDataTableStyles keeps hidden, so these changes are
    ''' saved without being visible.
    ''' </summary>
    Private Sub chkCanCancel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCanCancel.CheckedChanged
        Dim intindex As Int64
        Try
            If chkCanCancel.CheckState = CheckState.Checked Then
                chkCanCancel.Text = "Select All"

                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(7).Value = "True"
                Next
            ElseIf chkCanCancel.CheckState = CheckState.Unchecked Then
                chkCanCancel.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(7).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new profile: wp_Clear sets lw_profID to 0, then the details grid reloads for ID 0
    ''' and is styled again.
    ''' </summary>
    Private Sub wp_New()
        Try
            wp_Clear()

            wp_FillGridProfileDetails()
            wp_DataTable()
            wp_AddDataTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to start without a selected profile. After wp_Delete it checks lw_profID again: 0
    ''' means the delete committed and the form resets. Otherwise the user cancelled or the delete
    ''' failed, and the current selection is kept.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If lw_profID = Nothing Then
                MsgBox("Please select a profile to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProfile.SetError(grdProfileName, "Please select a profile to delete")
                Exit Sub
            End If
            wp_Delete()
            If lw_profID = 0 Then
                wp_Clear()
                wp_FillGridProfileDetails()
                wp_DataTable()
                wp_AddDataTableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub chkcanExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkcanExport.CheckedChanged
        Dim intindex As Int64
        Try
            If chkcanExport.CheckState = CheckState.Checked Then
                chkcanExport.Text = "Select All"

                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(8).Value = "True"
                Next
            ElseIf chkcanExport.CheckState = CheckState.Unchecked Then
                chkcanExport.Text = "Select All"
                For intindex = 0 To lw_rowCount Step 1
                    Me.grdProfileDetails.Rows(intindex).Cells(8).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            intindex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Sub New()
        InitializeComponent()
        ' The custom renderer can only be set after InitializeComponent has created TlStrip.
        TlStrip.Renderer = New ClsToolbarRenderer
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
    ''' Turns the selected profile into unsaved copy data by clearing lw_profID while leaving the
    ''' name and the rights grid as they are. The next save then goes through wp_Add and inserts a
    ''' new profile with the same grid rights; wp_AddProfileDetails ignores the prID column.
    ''' </summary>
    Private Sub wp_CreateCopy()

        Me.Cursor = Cursors.WaitCursor
        Try
            If lw_profID = Nothing Then
                MsgBox("Please select Profile to create a copy", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Exit Try jumps past the Catch to the cursor reset below, so the wait cursor is
                ' still cleared.
                Exit Try
            End If

            lw_profID = Nothing
            txtProfile.Text = txtProfile.Text & "-Copy"
            ' "-Copy" is added, then the name is cut to its first 15 characters. For example,
            ' "Administrator" becomes "Administrator-Copy" (18 characters) and then
            ' "Administrator-C".
            txtProfile.Text = Mid(txtProfile.Text, 1, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
