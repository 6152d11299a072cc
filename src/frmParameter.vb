''' <summary>
''' Maintains parameter rows in usrChild, each grouped under a parent type in usrParent. A grid
''' lists the rows, and clicking or keying through it loads one row into the entry controls. Save
''' inserts a new row or updates the loaded one, depending on whether wl_ParaID is 0. wl_ParaID is
''' the shared state: grid events set it, wp_Retrieve, wp_Delete, wf_DuplicateName and
''' btnDelete_Click read it, and wp_Clear resets it to 0 after a completed add, edit or delete. The
''' global lg_Edition chooses which parent types are excluded from the grid, the combos and the
''' search. The rights flags filled by wf_CheckModuleRights decide which of New, Save and Delete are
''' enabled.
''' </summary>
Public Class frmParameter
    Implements IMaster
    ''' <summary>
    ''' Id of the usrChild row shown in the entry controls. When it is 0, wp_Save inserts a new row;
    ''' any other value makes wp_Save update that row. A value above 0 also lets btnDelete_Click
    ''' proceed.
    ''' </summary>
    Dim wl_ParaID As Long
    ''' <summary>
    ''' Add right for this form, filled by wp_CheckRightsOnLoad and read to enable New and Save.
    ''' </summary>
    Dim bw_Add As Boolean
    ''' <summary>
    ''' Modify right, read on load and again on each grid click to decide whether Save is enabled
    ''' for an existing row.
    ''' </summary>
    Dim bw_Modify As Boolean
    ''' <summary>
    ''' Delete right, read only by wp_CheckRightsOnLoad to enable or disable the Delete button.
    ''' </summary>
    Dim bw_Delete As Boolean
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        'Routine to Check if the Controls are vaild before saving
        Dim ls_Message As String = ""
        ' The checks run in order: type, then name, then duplicate. The first failure sets its
        ' error marker, moves focus there and returns False. On an exception the message is shown
        ' and the function returns its default of False, so nothing is saved.
        Try
            ' With SelectedIndex at -1, as set by wp_Fill and wp_Clear, the combo has no
            ' SelectedValue, so this catches a type that was never chosen.
            If IsNothing(cboParaType.SelectedValue) Then
                errProvider.SetError(cboParaType, "Please select a Parameter Type")
                cboParaType.Focus()
                wf_Isvalid = False
                Exit Function
            Else
                errProvider.SetError(cboParaType, "")
            End If
            ' Trim makes a name of only spaces count as empty.
            If Trim(TxtParameterName.Text) = "" Then
                errProvider.SetError(TxtParameterName, "Please enter a Name for Selected Parameter Type: " & cboParaType.Text)
                TxtParameterName.Focus()
                wf_Isvalid = False
                Exit Function
            Else
                errProvider.SetError(TxtParameterName, "")
            End If

            'Check for duplicate
            If cboParaType.SelectedValue > 0 Then
                ' A non-zero count means another row under the same type already has this name.
                ' The row being edited is excluded by its id, so saving it unchanged is not
                ' flagged.
                If wf_DuplicateName() <> 0 Then
                    errProvider.SetError(TxtParameterName, "Duplicate Name found for Selected Parameter Type: " & cboParaType.Text)
                    TxtParameterName.Focus()
                    wf_Isvalid = False
                    Exit Function
                Else
                    errProvider.SetError(TxtParameterName, "")
                End If
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ls_Name As String
        Dim ls_Type As String
        Try
            ' ls_Type is a String, so the numeric 0 fallback becomes "0". It is quoted in the SQL
            ' like the other values.
            If IsNothing(cboParaType.SelectedValue) Then
                ls_Type = 0
            Else
                ls_Type = cboParaType.SelectedValue
            End If

            ' Single quotes are doubled before the name goes into the SQL literal. For example,
            ' O'Neil becomes O''Neil. The result is then trimmed.
            If TxtParameterName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(TxtParameterName.Text.Replace("'", "''"))
            End If
            ' Concatenating the CheckState enum writes its numeric value. Checked is written as
            ' '1' and Unchecked as '0'. The return value is stored in wl_ParaID, but wp_Clear
            ' resets it to 0 right after.
            wl_ParaID = clsDataStore.Access.InsertStatement(" INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) " & _
                                                            " VALUES('" & ls_Type & "', '" & ls_Name & "','" & chkIsActive.CheckState & "')")
            MsgBox("Parameter Saved.", MsgBoxStyle.Information, "QuotationTracker")
            ' wp_Fill comes first so the grid and both combos are rebound. wp_Clear then resets
            ' the entry controls and returns the form to add mode.
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            'Routine to Clear the Cotrols and variables
            TxtParameterName.Text = ""
            ' Setting SelectedIndex on an empty combo is skipped; -1 leaves no type chosen, which
            ' wf_Isvalid then reports.
            If cboParaType.Items.Count > 0 Then
                cboParaType.SelectedIndex = -1
            End If
            ' New parameters default to active.
            chkIsActive.CheckState = CheckState.Checked
            ' Returning wl_ParaID to 0 makes the next Save an insert and makes Delete refuse until
            ' a row is picked again.
            wl_ParaID = 0
            errProvider.SetError(TxtParameterName, "")
            errProvider.SetError(cboParaType, "")
            errProvider.SetError(grdParameter, "")
            ' Rights are applied again to undo any Save enablement that wp_CheckRightsOnGridClick
            ' set for the previous row.
            wp_CheckRightsOnLoad()
            ' wp_Retrieve disables the type combo for an existing row; it is re-enabled here so a
            ' new row can choose its type.
            cboParaType.Enabled = True
            grdParameter.ClearSelection()
            cboParaType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim ls_SQL As String
        Dim ll_Cnt As Integer
        Try
            'Routine to Delete the selected Parameter
            ls_SQL = "DELETE FROM usrChild WHERE usrcID=" & wl_ParaID
            ll_Cnt = clsDataStore.Access.DeleteStatement(ls_SQL)
            ' The refresh and reset happen only when the store reports at least one deleted row.
            ' With a count of 0 the form is left as it was, with no message.
            If ll_Cnt > 0 Then
                MsgBox("Parameter Deleted.", MsgBoxStyle.Information, "QuotationTracker")
                wp_Fill()
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ls_Name As String
        Dim ls_Type As String
        Try
            'Routine to Update the Existing data 
            If IsNothing(cboParaType.SelectedValue) Then
                ls_Type = 0
            Else
                ls_Type = cboParaType.SelectedValue
            End If

            If TxtParameterName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(TxtParameterName.Text.Replace("'", "''"))
            End If


            ' The update keys on the current wl_ParaID. Type, name and active flag are formatted
            ' the same way as in wp_Add, so both paths write matching values.
            wl_ParaID = clsDataStore.Access.UpdateStatement(" UPDATE usrChild SET " & _
                                                            " usrpID = '" & ls_Type & "', usrcName ='" & ls_Name & "', usrcIsActive = '" & chkIsActive.CheckState & "'" & _
                                                            " WHERE usrcID = " & wl_ParaID)
            MsgBox("Parameter Saved.", MsgBoxStyle.Information, "QuotationTracker")
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        'Routine to Fetch the Data
        Try
            ' Each edition excludes its own list of parent type ids. Editions 2 and 3 share one
            ' list, and editions 4 and 7 share another. wp_Search and wp_ShowAll repeat these
            ' lists, so the three places must be kept in step.
            Select Case lg_Edition
                Case 1, 6
                    ' The column order must stay as id, type, name. wp_AddTableStyles hides column
                    ' 0, and the grid events read the row id from column 0.
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                  " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                   " WHERE usrParent.usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                 " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 3
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                 " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 4
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                 " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                            " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName"
                Case 7
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                 " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                            " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName"
                Case 5
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                              " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                            " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16) ORDER BY usrpName"
            End Select
            ' Rebinding regenerates the grid columns, so their styles are applied again right
            ' after.
            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()

            'TO fill up the Combo box
            Select Case lg_Edition
                Case 1, 6
                    ' The parent type list for the entry combo uses the same exclusions as the
                    ' grid for each edition, so every listed row has a type that can be chosen.
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                              " WHERE usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName "
                Case 2
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                              " WHERE usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName "
                Case 3
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                              " WHERE usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName "
                Case 4
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                              " WHERE usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName "
                Case 7
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                              " WHERE usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName "
                Case 5
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent " & _
                                " WHERE usrpID NOT IN(2,3,4,5,6,7,13,14,15,16)" & _
                                "ORDER BY usrpName"
            End Select
            ' DisplayMember and ValueMember are set after the DataSource. SelectedValue then
            ' returns usrpID, which wf_Isvalid, wp_Add and wp_Edit read.
            cboParaType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboParaType.DisplayMember = "usrpName"
            cboParaType.ValueMember = "usrpID"
            ' Binding a combo to data selects its first item. Resetting to -1 forces the user to
            ' pick a type.
            If cboParaType.Items.Count > 0 Then cboParaType.SelectedIndex = -1

            'To fill up the search combo box
            cboType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboType.DisplayMember = "usrpName"
            cboType.ValueMember = "usrpID"
            If cboType.Items.Count > 0 Then cboType.SelectedIndex = -1

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub
    ''' <summary>
    ''' Loads the row for wl_ParaID into the entry controls. The grid click and key-up handlers set
    ''' that id just before calling this method.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_SQL As String
        Dim dt_Para As New DataTable
        Try
            Cursor = Cursors.WaitCursor
            ls_SQL = " SELECT * FROM usrChild WHERE usrcID=" & wl_ParaID
            dt_Para = clsDataStore.Access.FillStatement(ls_SQL)
            ' If no row comes back, for example because it was deleted elsewhere, the controls
            ' keep their previous values.
            If dt_Para.Rows.Count > 0 Then
                ' The type of an existing row is locked while it is shown; wp_Clear unlocks it.
                cboParaType.Enabled = False
                ' The combo shows the type only if that usrpID is among the types listed for the
                ' current edition.
                cboParaType.SelectedValue = dt_Para.Rows(0).Item("usrpID")
                TxtParameterName.Text = dt_Para.Rows(0).Item("usrcName")
                ' A null active flag is shown as inactive. Any other stored value is converted to
                ' Boolean for the check box.
                If dt_Para.Rows(0).IsNull("usrcIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = dt_Para.Rows(0).Item("usrcIsActive")
                End If
            End If
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' The table is disposed once its values have been copied into the controls.
            dt_Para.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns how many rows share the trimmed name under the selected type, excluding the current
    ''' wl_ParaID. For example, editing row 12 named North under type 4 counts other type-4 rows
    ''' named North, while row 12 itself is ignored. When adding, wl_ParaID is 0. On an exception
    ''' the function returns 0, which wf_Isvalid reads as no duplicate.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Dim ls_SQL As String = ""
        Try
            ls_SQL = "SELECT COUNT(1) FROM usrChild WHERE " & " usrcName ='" & Trim(TxtParameterName.Text).Replace("'", "''") & "'" & _
                     "And usrcID <> " & wl_ParaID & _
                     " AND usrpID=" & cboParaType.SelectedValue
            wf_DuplicateName = clsDataStore.Access.GetSingleValue(ls_SQL)
            Return wf_DuplicateName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Function
        Finally
            ls_SQL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Styles the grid columns by position, so it depends on the id, type, name column order of
    ''' every grid query. It is called after each rebinding of grdParameter.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        'To Add Grid Column styles
        Try
            grdParameter.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdParameter
                ' The id column stays hidden, but the grid events still read it to set wl_ParaID.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Parameter Type"
                .Columns(1).Width = 180
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Parameter Name"
                .Columns(2).Width = 200
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Nothing is written unless wf_Isvalid passes. wl_ParaID then selects between inserting and
    ''' updating the loaded row.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() Then
                If wl_ParaID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    ''' <summary>
    ''' Takes a complete query built by wp_Search. The FillStatement overload used here fills the
    ''' supplied table, which then becomes the grid source.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal SQL As String)
        Dim dt_ParaInfo As DataTable = New DataTable
        Try
            clsDataStore.Access.FillStatement(SQL, dt_ParaInfo)
            grdParameter.DataSource = dt_ParaInfo
            wp_AddTableStyles()
            ' Clears the automatic first-row selection so no row looks loaded until one is
            ' clicked.
            grdParameter.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            dt_ParaInfo = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Called on every grid click, before the row loads. When rights apply, Save follows the modify
    ''' right, because the clicked row is an existing one. A profile id of -1 skips every rights
    ''' check, so the buttons stay as they are.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Applies the add, modify and delete rights to the buttons. It runs on load and from wp_Clear.
    ''' A profile id of -1 leaves the buttons untouched.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            'Fro Checking of Rights
            If ObjectForm.gl_ProfileID <> -1 Then
                ' wf_CheckModuleRights is called with 1 and the three flag fields. The checks
                ' below read those flags afterwards.
                wf_CheckModuleRights(1, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If

                ' Traces: with add False and modify True, the first block disables Save and this
                ' block changes nothing, so Save stays disabled. With add True and modify False,
                ' Save stays enabled from the first block.
                If bw_Modify = False And bw_Add = False Then
                    btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    btnSave.Enabled = True
                End If
                If bw_Delete = False Then
                    btnDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnDelete.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Counts rows under the selected type with the entered name, using ClsConditionBuilder to add
    ''' the name condition. It returns True when the count is above 0. With an empty name the query
    ''' is not run and the function returns its default of False.
    ''' </summary>
    Private Function wf_CheckDuplicate() As Boolean
        Dim li_Count As Integer
        Dim lc_Temp As New ClsConditionBuilder
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT COUNT(*) FROM usrChild WHERE usrpID= " & cboParaType.SelectedValue
            lc_Temp.BaseQuery = ls_SQL
            If TxtParameterName.Text <> "" Then
                lc_Temp.Add("usrcName", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.StringType, TxtParameterName.Text, Nothing, True)
                ls_SQL = lc_Temp.GetQuery
                li_Count = clsDataStore.Access.GetSingleValue(ls_SQL)
                If li_Count > 0 Then
                    wf_CheckDuplicate = True
                    Exit Function
                Else
                    wf_CheckDuplicate = False
                    Exit Function
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_SQL = Nothing
            lc_Temp = Nothing
            li_Count = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Paints the form, the search box areas and the toolbar with the global gc_BackColor. The
    ''' search box areas use a gradient to white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            'backcolor

            BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmParameter_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Cursor = Cursors.WaitCursor
        Try
            ' The title is set again by gp_SetFormTitle whenever the client area is resized.
            gp_SetFormTitle(Me, "Parameter")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub frmParameter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Routine for keyboard shortcuts 


        Try
            Dim ll_Key As Long
            ' Escape closes the form only after a Yes answer.
            If e.KeyValue = Keys.Escape Then
                ll_Key = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If ll_Key = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            ' Each shortcut runs only when its button is both enabled and visible, so shortcuts
            ' obey the same rights as the buttons.
            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control + Keys.N  'Ctrl + N -> New
                        If btnNew.Enabled = True And btnNew.Visible = True Then
                            wp_New()
                        End If
                    Case Keys.Control + Keys.S  'Ctrl + S -> Save
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_Save()
                            ' After saving, focus returns to the type combo, matching the Save
                            ' button.
                            cboParaType.Focus()
                        End If
                        'Search
                    Case Keys.Control + Keys.F
                        If btnShowSearch.Enabled = True And btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        End If

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Routine called when the form is loaded
        Cursor = Cursors.WaitCursor
        Try
            Icon = My.Resources.ST_Bg_Icon
            WindowState = FormWindowState.Maximized
            ' The caption is cleared here; gp_SetFormTitle sets the title when the client size
            ' changes.
            Text = ""
            SearchBox.BringToFront()


            ' Rights are set before data loads. wp_Fill binds the grid and combos, and the edition
            ' layout is applied last.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            ' Edition-specific layout runs after the data is bound and before focus is placed.
            wp_SetControlEdition()

            cboType.Focus()

            grdParameter.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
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
    ''' Resets the form to add mode through wp_Clear. Focus then moves to the search type combo,
    ''' overriding the focus that wp_Clear set.
    ''' </summary>
    Private Sub wp_New()


        Try
            wp_Clear()
            cboType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub
    Private Sub wp_SetControlEdition()

        Cursor = Cursors.WaitCursor
        Try
            ' Only edition 1 changes the layout: it hides the active check box and the type filter
            ' and moves the name search controls up. Other editions keep the designer layout.
            Select Case lg_Edition
                Case 1
                    chkIsActive.Visible = False
                    lblType.Visible = False
                    cboType.Visible = False
                    lblTypeName.Location = New Point(13, 15)
                    txtTypeName.Location = New Point(75, 12)
                    btnSearch.Location = New Point(104, 50)
                    btnShowAll.Location = New Point(190, 50)
                    ' The height is set while the search box is expanded, and then the box is
                    ' collapsed again.
                    SearchBox.Expanded = True
                    SearchBox.Height = 118
                    SearchBox.Expanded = False
                Case 2
                Case 3


            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
            cboParaType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Deletion needs a loaded row, a Yes confirmation and a pass from CanDeleteStatements over the
    ''' queries below. If the row is used elsewhere, a message lists the related modules instead of
    ''' deleting it.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim lc_ParaInfo As New Collection
        Dim ll_TypeID As Long
        Try
            ' wl_ParaID is 0 after wp_Clear or before any grid selection, so this branch requires
            ' a row to be picked first.
            If wl_ParaID > 0 Then

                If MessageBox.Show("Do you wish to delete selected Parameter ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Each query counts the rows in another table that reference this parameter id
                    ' through one of its columns. There are 18 queries, and CanDeleteStatements
                    ' receives them as a single collection.
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Employee WHERE empReason_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Customer WHERE cusType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Customer WHERE cusRegion_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqCustType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqRegion_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqSource_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqPriority_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqPaymentType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Product WHERE prodType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Employee WHERE empDesignation_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM QuotationHeader WHERE qhType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Team WHERE tType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqReason_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Followup WHERE fupType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("select count(1) from enquiryAttachment WHERE eaType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("select count(1) from enquirylink WHERE elType_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("SELECT COUNT(1) FROM Enquiry WHERE enqStage_usrcID=" & wl_ParaID)
                    lc_ParaInfo.Add("select count(1) from Enquiry WHERE enqType_usrcID=" & wl_ParaID)
                    If clsDataStore.Access.CanDeleteStatements(lc_ParaInfo) Then
                        wp_Delete()
                    Else
                        ' The type shown in the locked combo, set by wp_Retrieve, selects the
                        ' module labels for the message.
                        ll_TypeID = cboParaType.SelectedValue
                        MsgBox("Could not delete Parameter" & ControlChars.NewLine & _
                               "The Selected Parameter is already used in one or more of the following modules:" & ControlChars.NewLine & _
                               wf_UsedInModules(ll_TypeID), MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Sub
                    End If
                End If


            Else
                MsgBox("Please select parameter to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' This marker stays on the grid until wp_Clear clears it.
                errProvider.SetError(grdParameter, "Please select parameter to delete")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Maps the current edition and a parent type id to a module label for the delete refusal
    ''' message. For example, edition 5 with id 18 gives " - Product ". Editions and ids not listed
    ''' here, including all of editions 1 and 6, return an empty string. On an exception the
    ''' function returns Nothing.
    ''' </summary>
    Private Function wf_UsedInModules(ByVal usrpID As Long) As String
        Dim lsl_Name As String = ""
        Try

            Select Case lg_Edition

                Case 2
                    Select Case usrpID
                        Case 2
                            lsl_Name = " - Lead"
                        Case 4
                            lsl_Name = " - FollowUp "
                    End Select

                Case 3
                    Select Case usrpID
                        Case 17
                            lsl_Name = " - Quotation "
                    End Select

                Case 4
                    Select Case usrpID
                        Case 1
                            lsl_Name = " - Quotation "
                        Case 8
                            lsl_Name = " - Customer"
                        Case 17
                            lsl_Name = " - Quotation "
                    End Select

                Case 7
                    Select Case usrpID
                        Case 1
                            lsl_Name = " - Customer"
                        Case 8
                            lsl_Name = " - Customer"
                        Case 17
                            lsl_Name = " - Quotation "
                    End Select

                Case 5
                    Select Case usrpID

                        Case 1
                            lsl_Name = " - Customer"
                        Case 8
                            lsl_Name = " - Customer"
                        Case 18
                            lsl_Name = " - Product "
                        Case 17
                            lsl_Name = " - Quotation "
                        Case 19
                            lsl_Name = " - Team "
                        Case 20
                            lsl_Name = " - Employee "

                    End Select
            End Select
            wf_UsedInModules = lsl_Name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Function
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Both the Close button and the Escape shortcut go through this method, and closing raises
    ''' frmParameter_Closing.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    Private Sub grdParameter_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdParameter.CellClick
        Cursor = Cursors.WaitCursor
        Try
            ' Rights are applied before the row loads, because the clicked row is an existing
            ' record that Save would update.
            wp_CheckRightsOnGridClick()
            If grdParameter.RowCount > 0 Then
                ' Column 0 holds the hidden usrcID. Setting wl_ParaID here switches Save to update
                ' mode and enables Delete.
                wl_ParaID = grdParameter.Item(0, grdParameter.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    Private Sub frmParameter_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            wl_ParaID = Nothing
            ' Clears the global ObjectForm reference to this form when it closes.
            ObjectForm.ObjFrmParameter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the search from the grid query of the current edition. The base query has no ORDER
    ''' BY, because ClsConditionBuilder appends the conditions, so the ordering is added after
    ''' GetQuery.
    ''' </summary>
    Private Sub wp_Search()
        Dim lc_SrchBuilder As New ClsConditionBuilder
        Dim ls_SQL As String


        Try
            Cursor = Cursors.WaitCursor
            Select Case lg_Edition
                Case 1, 6
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                  " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                  " WHERE usrParent.usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16,17,18,19,20)"
                Case 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20)"
                Case 3
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20)"
                Case 4
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20)"
                Case 7
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20)"
                Case 5
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16)"
            End Select
            lc_SrchBuilder.BaseQuery = ls_SQL


            If txtTypeName.Text <> "" Then
                ' Text containing characters that HasSpecialChr rejects stops the search with an
                ' error marker. The Finally block still runs and resets the cursor.
                If HasSpecialChr(txtTypeName.Text) Then
                    errProvider.SetError(txtTypeName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & _
                                                       "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtTypeName, "")
                    ' The name filter uses Contains on usrcName. For example, "Nor" matches
                    ' "North" and "Minor".
                    lc_SrchBuilder.Add("usrChild.usrcName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtTypeName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtTypeName, "")
            End If

            ' Both branches add the same type condition, so a type is filtered whenever cboType
            ' has a value, whether or not name text was entered. Typing "Nor" with type 4 selected
            ' applies both the name and type filters.
            If txtTypeName.Text = "" And Not IsNothing(cboType.SelectedValue) Then
                lc_SrchBuilder.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboType.SelectedValue, Nothing, True)
            ElseIf txtTypeName.Text <> "" And Not IsNothing(cboType.SelectedValue) Then
                lc_SrchBuilder.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboType.SelectedValue, Nothing, True)
            End If
            ls_SQL = lc_SrchBuilder.GetQuery
            ls_SQL = ls_SQL & " ORDER BY usrpName "
            ' Passes the finished query to wp_FillSearchData, which rebinds the grid and applies
            ' the column styles again.
            wp_FillSearchData(ls_SQL)

            Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_SQL = Nothing
            lc_SrchBuilder = Nothing
            Cursor = Cursors.Arrow
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the grid with the same unfiltered, edition-specific query as wp_Fill. The combos are
    ''' not rebound, and the search inputs are left as entered.
    ''' </summary>
    Private Sub wp_ShowAll()
        Dim ls_SQL As String
        Try

            Cursor = Cursors.WaitCursor

            Select Case lg_Edition

                Case 1, 6
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                 " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                 " WHERE usrParent.usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 3
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16,17,18,19,20) ORDER BY usrpName"
                Case 4
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                 " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                  " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName"
                Case 7
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                 " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                  " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName"
                Case 5
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild " & _
                                " INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId " & _
                                " WHERE usrParent.usrpID NOT IN(2,3,4,5,6,7,13,14,15,16) ORDER BY usrpName"
            End Select

            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()


            grdParameter.ClearSelection()

            Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_ShowAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Keyboard navigation in the grid loads the row under the current cell, just like a click.
    ''' </summary>
    Private Sub grdParameter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdParameter.KeyUp
        Try
            If grdParameter.RowCount > 0 Then
                wl_ParaID = grdParameter.Item(0, grdParameter.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Picking a type clears the type error marker right away, without waiting for the next save.
    ''' </summary>
    Private Sub cboParaType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboParaType.SelectedIndexChanged
        Try
            errProvider.SetError(cboParaType, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Any edit to the name clears its error marker, including markers for an empty name and for a
    ''' duplicate name.
    ''' </summary>
    Private Sub TxtParameterName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtParameterName.TextChanged
        Try
            errProvider.SetError(TxtParameterName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The custom toolbar renderer is assigned after InitializeComponent, because TlStrip is
        ' created there.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Toggles the search box. When it is shown, it is placed 600 pixels left of the toolbar's
    ''' right edge and 10 pixels below the toolbar's top, and the name field gets focus. When it is
    ''' hidden, focus returns to the type combo.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtTypeName.Focus()
            Else
                SearchBox.Visible = False
                cboParaType.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Point inside SearchBox where the left button went down. The drag handler measures movement
    ''' from this point.
    ''' </summary>
    Dim ll_mloc As New System.Drawing.Point
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                ' Moves the box by the pointer's offset from the grab point. For example, grabbed
                ' at (20,5) with the pointer now at (30,8), the box moves by (10,3). That brings
                ' the grab point back under the pointer for the next event.
                SearchBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Cursor = Cursors.WaitCursor
        Try
            ' The close button turns red while the pointer is over it and goes back to black on
            ' MouseLeave.
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
End Class
