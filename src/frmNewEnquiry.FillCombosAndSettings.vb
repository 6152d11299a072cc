' Fills the new-enquiry form's lookup combo boxes and reads control-panel settings that decide
' which options stay usable. wp_Fill_Load is the ITransaction fill entry point. It loads six
' lookup lists from usrChild, then uses lg_Edition and CallingFrm to decide how the team and
' employee combos are filled, preselected and locked. It reads the form-level fields
' wl_Title_empID and wl_Title_TeamID, and may change wl_Title_TeamID and ws_Title_TeamName. Each
' routine wraps its work in its own Try/Catch and reports errors in a message box instead of
' rethrowing, so one failed lookup does not stop the ones after it.
#Region " Imports "

Imports System.Data.SqlClient
Imports clsApp.Utility

#End Region

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region " Property Variables "

    '----------------------------------------


#End Region

#Region " Form Controls "

#End Region

#Region " ITransaction "

    'Description: The purpose of this function is to initialize form controls with appropriate data.
    Private Sub wp_Fill_Load() Implements ITransaction.wp_Fill

        ' The fill routines called here catch their own exceptions, so this handler mainly guards
        ' the team and employee branch below.
        Try
            'Call local Combo values only with Respect to Module.
            Call wp_Fill_Combo_Region()
            Call wp_Fill_Combo_CustomerType()

            Call wp_Fill_Combo_SourceType()
            Call wp_Fill_Combo_PriorityType()
            Call wp_Fill_Combo_LeadStage()
            Call wp_Fill_Combo_LeadType()

            ' Edition 5 handles four CallingFrm values: "My", "Coordinator", "Team" and
            ' "Organization". Any other value leaves the team and employee combos unfilled.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    ' "My" context: the enquiry is assigned to the title employee, and the
                    ' assignee cannot be changed.
                    Case "My"
                        Call wp_Fill_My_team()
                        Call wp_Fill_Combo_Employee()
                        ' The employee list must be bound before SelectedValue is set, or there
                        ' would be nothing to match wl_Title_empID against.
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False

                    Case "Coordinator"
                        ' Fill Title
                        Call wp_Fill_Combo_Team()

                        ' A title team id of -1 means no fixed team, so the user may pick one; any
                        ' other id locks the team.
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True
                        Else
                            cboTeam.Enabled = False
                        End If

                        Call wp_Fill_Combo_Employee()
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False
                        ' The team is selected only after the employee list is loaded. The combo
                        ' stays enabled only when the id is -1, which matches the check above.
                        cboTeam.SelectedValue = wl_Title_TeamID
                        cboTeam.Enabled = (wl_Title_TeamID = -1)
                    Case "Team"
                        ' "Team" context: the teams offered come from the current employee. The
                        ' employee list is then narrowed to the title team, but only when at least
                        ' one team was returned.
                        Call wp_Fill_Combo_Team_By_Employee()

                        If cboTeam.Items.Count > 0 Then
                            cboTeam.SelectedValue = wl_Title_TeamID
                            Call wp_Fill_Combo_Employee_By_TeamID_Team(wl_Title_TeamID)
                            cboTeam.Enabled = False
                        Else

                            ' With no teams, the title team becomes id 0 named "<No Team>". The
                            ' employee combo is not filled on this path.
                            wl_Title_TeamID = 0
                            ws_Title_TeamName = "<No Team>"
                        End If

                    ' Inside this branch lg_Edition is already 5, so this case loads the full team
                    ' list and does not fill the employee combo.
                    Case "Organization"
                        If lg_Edition = 5 Then
                            Call wp_Fill_Combo_Team()
                        Else
                            Call wp_Fill_Combo_Employee()
                        End If

                End Select

            Else

                ' Other editions have no team handling. "My" locks the assignee to the title
                ' employee, and "Organization" leaves it selectable.
                Select Case CallingFrm

                    Case "My"
                        Call wp_Fill_Combo_Employee()
                        cboEmpAssignedTo.SelectedValue = wl_Title_empID
                        cboEmpAssignedTo.Enabled = False

                    Case "Organization"
                        Call wp_Fill_Combo_Employee()

                End Select

            End If

        Catch ex As Exception
            ' The error is shown once, and the form continues with whatever combos were already
            ' filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region " Routines "

#Region " Binding Employee , Cus office COmbo "

    ''' <summary>
    ''' Loads the active usrChild rows whose parent id is 8, sorted by name, showing usrcName and
    ''' storing usrcID. The next five routines follow the same pattern with parent ids 1, 2, 11, 12
    ''' and 10.
    ''' </summary>
    Private Sub wp_Fill_Combo_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' BooleanValue(True) turns True into the text form that is concatenated into the SQL
            ' filter on usrcIsActive.
            Dim _Str As String = "select usrcID, usrcName from usrChild Where usrpID = " & 8 & "" & _
                                " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                                " ORDER BY usrcName ASC"
            Me.cboRegion.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboRegion.DisplayMember = "usrcName"
            Me.cboRegion.ValueMember = "usrcID"
            ' Binding a non-empty list selects its first row automatically. Resetting to -1 leaves
            ' the field blank so the user makes an explicit choice. An empty result skips the
            ' reset.
            If Me.cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        ' The cursor is restored after the Try/Catch, so it returns to Arrow both on success and
        ' after the error message.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Customer types come from usrChild rows with parent id 1, bound the same way as the region
    ''' list.
    ''' </summary>
    Private Sub wp_Fill_Combo_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Str As String = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 1 & "" & _
                               " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                               " ORDER BY usrcName ASC"
            Me.cboCustType.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboCustType.DisplayMember = "usrcName"
            Me.cboCustType.ValueMember = "usrcID"
            If Me.cboCustType.Items.Count > 0 Then
                Me.cboCustType.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Enquiry sources come from usrChild rows with parent id 2.
    ''' </summary>
    Private Sub wp_Fill_Combo_SourceType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Str As String = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 2 & "" & _
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " ORDER BY usrcName ASC"

            Me.cboSource.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboSource.DisplayMember = "usrcName"
            Me.cboSource.ValueMember = "usrcID"
            If Me.cboSource.Items.Count > 0 Then
                Me.cboSource.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Priorities come from usrChild rows with parent id 11.
    ''' </summary>
    Private Sub wp_Fill_Combo_PriorityType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Str As String = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 11 & "" & _
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " ORDER BY usrcName ASC"


            Me.cboPriority.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboPriority.DisplayMember = "usrcName"
            Me.cboPriority.ValueMember = "usrcID"
            If Me.cboPriority.Items.Count > 0 Then
                Me.cboPriority.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enquiry stages come from usrChild rows with parent id 12.
    ''' </summary>
    Private Sub wp_Fill_Combo_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Str As String = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 12 & "" & _
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " ORDER BY usrcName ASC"


            Me.cboEnqStage.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboEnqStage.DisplayMember = "usrcName"
            Me.cboEnqStage.ValueMember = "usrcID"
            If Me.cboEnqStage.Items.Count > 0 Then
                Me.cboEnqStage.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enquiry types come from usrChild rows with parent id 10.
    ''' </summary>
    Private Sub wp_Fill_Combo_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _Str As String = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 10 & "" & _
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " ORDER BY usrcName ASC"
            Me.cboEnqType.DataSource = clsDataStore.Access.FillStatement(_Str)
            Me.cboEnqType.DisplayMember = "usrcName"
            Me.cboEnqType.ValueMember = "usrcID"
            If Me.cboEnqType.Items.Count > 0 Then
                Me.cboEnqType.SelectedIndex = -1
            End If
            _Str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads only the six lookup lists and skips the caller-specific team and employee logic in
    ''' wp_Fill_Load. Any selection in these combos ends up blank again.
    ''' </summary>
    Private Sub wp_Fill_Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_Fill_Combo_Region()
            Call wp_Fill_Combo_CustomerType()
            Call wp_Fill_Combo_SourceType()
            Call wp_Fill_Combo_PriorityType()
            Call wp_Fill_Combo_LeadStage()
            Call wp_Fill_Combo_LeadType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    ''' <summary>
    ''' Shows gs_DeleteProcdureMSG, then moves both combos to their first entry and locks them.
    ''' </summary>
    Private Sub wp_Set_Coordinator_Title()
        Try
            MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
            ' SelectedIndex 0 is only valid when items exist, so an empty team list falls back to
            ' -1 (no selection).
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
            Else
                cboTeam.SelectedIndex = -1
            End If
            cboTeam.Enabled = False
            ' The employee combo has no such guard. If it is empty, this assignment throws, and
            ' the catch below shows the message, leaving the combo enabled.
            cboEmpAssignedTo.SelectedIndex = 0
            cboEmpAssignedTo.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_GetShowCustomer()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' FieldIsNull wraps the column with a default of 0, so an employee with no stored
            ' value yields 0 rather than a null. The employee is taken from ObjectForm.gl_EmpID.
            Dim _Str As String = "Select " & ClsFieldParser.FieldIsNull("empShowCustomer_syscID", 0) & " From Employee WHERE  empID = " & ObjectForm.gl_EmpID
            ' The single value returned by the query is stored in wl_ShowCustomer for later use by
            ' the form.
            wl_ShowCustomer = clsDataStore.Access.GetSingleValue(_Str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region " CP Settings "

    Private Sub wp_CP_Settings()

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Attachment settings are read only for editions 5 and 7. In any other edition the
            ' attachment fields keep whatever values they already had.
            If lg_Edition = 5 Or lg_Edition = 7 Then

                ' The Attachment panel supplies both the enable flag and the file path.
                ' AttachmentS, created next, supplies only its own enable flag.
                wo_cpAttachment = New clsControlPanel.Attachment
                wb_EnableAttachment = wo_cpAttachment.pIsAttachment
                ws_AttachmentPath = wo_cpAttachment.pAttachmentFilePath

                wo_cpAttachmentS = New clsControlPanel.AttachmentS
                wb_EnableAttachment_S = wo_cpAttachmentS.pIsAttachmentS

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '-- Chk Employee SMS Enabled from CP --
    Private Sub wp_Get_CP_EmployeeSMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reads the employee SMS enable flag once, then drops the object; only the Boolean is
            ' kept.
            Dim _ClsSMS As New clsApp.Utility.SMS.Employee
            Dim _isSMSEnable As Boolean = _ClsSMS.IsEnable
            _ClsSMS = Nothing

            ' A disabled channel both greys out and unticks the checkbox. When the channel is
            ' enabled, the checkbox is left as the designer or earlier code set it, not re-enabled
            ' here.
            If _isSMSEnable = False Then
                chkEmpSMS.Enabled = False
                chkEmpSMS.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '-- Chk Employee Mail Enabled from CP --
    Private Sub wp_Get_CP_EmployeeMail()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same pattern for employee mail: when the control panel has it off, chkEmpMail is
            ' disabled and cleared.
            Dim _ClsMail As New clsApp.Utility.Mail.Employee
            Dim _isMailEnable As Boolean = _ClsMail.IsEnable
            _ClsMail = Nothing

            If _isMailEnable = False Then
                chkEmpMail.Enabled = False
                chkEmpMail.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '-- Chk Customer SMS Enabled from CP --
    Private Sub wp_Get_CP_CustomerSMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same pattern for customer SMS, driving chkCusSMS.
            Dim _ClsSMS As New clsApp.Utility.SMS.Customer
            Dim _isSMSEnable As Boolean = _ClsSMS.IsEnable
            _ClsSMS = Nothing

            If _isSMSEnable = False Then
                chkCusSMS.Enabled = False
                chkCusSMS.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '-- Chk Customer Mail Enabled from CP --
    Private Sub wp_Get_CP_CustomerMail()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same pattern for customer mail, driving chkCusMail. An exception from the settings
            ' object leaves the checkbox untouched.
            Dim _ClsMail As New clsApp.Utility.Mail.Customer
            Dim _isMailEnable As Boolean = _ClsMail.IsEnable
            _ClsMail = Nothing

            If _isMailEnable = False Then
                chkCusMail.Enabled = False
                chkCusMail.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
