Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "VB: "

#End Region

#Region "Employee Title Filter "


#End Region
#Region "Methods  -->"


    ''' <summary>
    ''' Selects EmployeeID in cboEmpAssignedTo and appends the employee if the bound list lacks it.
    ''' The list from wp_Fill_Combo_Employee holds only active employees with empAssignLeads set, so
    ''' an enquiry already assigned to someone outside that filter still shows their name.
    ''' </summary>
    Private Sub wp_SetCboAssignedTo(ByVal EmployeeID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Zero matches the " - UNASSIGNED - " row that the fill queries add for editions other
            ' than 1; if no such row exists, nothing ends up selected.
            If EmployeeID = 0 Then
                cboEmpAssignedTo.SelectedValue = 0
            Else
                cboEmpAssignedTo.SelectedValue = EmployeeID
                ' The code relies on the combo reporting SelectedIndex -1 after SelectedValue is
                ' given an id that no row holds. For example, id 42 belonging to an inactive
                ' employee leaves the index at -1 and takes this branch.
                If cboEmpAssignedTo.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_EmployeeName As String
                    Dim ldtb_Employee As DataTable
                    Dim ldtrow As DataRow
                    ' The cast assumes a fill method bound a DataTable first. If DataSource is
                    ' still Nothing, NewRow throws and the catch shows the message.
                    ldtb_Employee = cboEmpAssignedTo.DataSource
                    ldtrow = ldtb_Employee.NewRow()
                    ' The id is a numeric Int64, so it is concatenated into the SQL text as
                    ' digits.
                    ls_str = "SELECT empName FROM Employee WHERE empID=" & EmployeeID
                    ls_EmployeeName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("empID") = EmployeeID
                    ldtrow.Item("empName") = ls_EmployeeName
                    ' Adding the row to the bound table makes the combo list it. The SelectedValue
                    ' set that follows can then find id 42 and set a real index.
                    ldtb_Employee.Rows.Add(ldtrow)
                    cboEmpAssignedTo.SelectedValue = EmployeeID
                    ' Records that cboEmpAssignedTo now holds a row beyond its query result.
                    wb_Reload_AssignEmp = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works like wp_SetCboAssignedTo but for the customer-type combo, which is filled from
    ''' usrChild rows. Here zero clears the selection with -1 instead of picking a zero row.
    ''' </summary>
    Private Sub wp_SetCboType(ByVal TypeId As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If TypeId = 0 Then
                ' -1 is not a usrcID in the list, so the combo ends up with no selection.
                cboCustType.SelectedValue = -1
            Else
                cboCustType.SelectedValue = TypeId
                If cboCustType.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_TypeName As String
                    Dim ldtb_Type As DataTable
                    Dim ldtrow As DataRow
                    ldtb_Type = cboCustType.DataSource
                    ldtrow = ldtb_Type.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & TypeId
                    ls_TypeName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = TypeId
                    ldtrow.Item("usrcName") = ls_TypeName
                    ldtb_Type.Rows.Add(ldtrow)
                    cboCustType.SelectedValue = TypeId
                    wb_Reload_Type = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Works like the other setters but for cboTeam, reading tName from Team. As with the employee
    ''' combo, zero is passed as the value 0 rather than -1.
    ''' </summary>
    Private Sub wp_SetCbo_Team(ByVal TeamID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If TeamID = 0 Then
                cboTeam.SelectedValue = 0
            Else
                cboTeam.SelectedValue = TeamID
                If cboTeam.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_TeamName As String
                    Dim ldtb_Team As DataTable
                    Dim ldtrow As DataRow
                    ldtb_Team = cboTeam.DataSource
                    ldtrow = ldtb_Team.NewRow()
                    ls_str = "SELECT tName FROM Team WHERE tID=" + CStr(TeamID)
                    ls_TeamName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("tID") = TeamID
                    ldtrow.Item("tName") = ls_TeamName
                    ldtb_Team.Rows.Add(ldtrow)
                    cboTeam.SelectedValue = TeamID
                    wb_Reload_Team = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Edition 5 gets a branch for each calling view. Other editions use only the
            ' My/Organization icons and a simpler title.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"

                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My Lead" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Coordinator"
                        tspIcon.Image = My.Resources.Coordinator2022
                        tspIcon.ToolTipText = "Coordinator"
                        tsptitle.Text = "Coordinator Lead" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"

                        ' When both ids are non-zero, the second If runs last and its employee
                        ' title replaces this team title.
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team Lead" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        End If
                        ' If both ids are 0, neither If runs and tsptitle keeps its earlier text.
                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team Lead" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"

                        ' -1 for both ids is the "all" state that wp_set_My_FirstTeam sets when
                        ' the user has no usable team.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Lead" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization Lead" & vbNewLine & ws_Title_TeamName & " (All Employees)"

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization Lead" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else


                ' Any CallingFrm other than "My", including "Team" or "Coordinator", gets the
                ' Organization icon in these editions.
                If CallingFrm = "My" Then
                    tspIcon.Image = My.Resources.MyMenu2018
                    tspIcon.ToolTipText = "My"
                Else
                    tspIcon.Image = My.Resources.OrgMenu2018a
                    tspIcon.ToolTipText = "Organization"
                End If

                ' Only -1 gives the "ALL" title. Any other employee id, including 0, gives the "My
                ' Lead" title with ws_Title_empName.
                If wl_Title_empID = -1 Then
                    tsptitle.Text = "Organization Lead" & vbNewLine & " - ALL - "
                Else
                    tsptitle.Text = "My Lead" & vbNewLine & ws_Title_empName
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same find-or-append pattern for cboSource over usrChild. Zero clears the selection, and a
    ''' missing id is fetched and appended, which sets wb_Reload_Source.
    ''' </summary>
    Private Sub wp_SetCboSource(ByVal SourceID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If SourceID = 0 Then
                cboSource.SelectedValue = -1
            Else
                cboSource.SelectedValue = SourceID
                If cboSource.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_SourceName As String
                    Dim ldtb_Source As DataTable
                    Dim ldtrow As DataRow
                    ldtb_Source = cboSource.DataSource
                    ldtrow = ldtb_Source.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & SourceID
                    ls_SourceName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = SourceID
                    ldtrow.Item("usrcName") = ls_SourceName
                    ldtb_Source.Rows.Add(ldtrow)
                    cboSource.SelectedValue = SourceID
                    wb_Reload_Source = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same find-or-append pattern for cboPriority over usrChild. A missing id is added and sets
    ''' wb_Reload_Priority.
    ''' </summary>
    Private Sub wp_SetCboPriority(ByVal PriorityID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If PriorityID = 0 Then
                cboPriority.SelectedValue = -1
            Else
                cboPriority.SelectedValue = PriorityID
                If cboPriority.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_PriorityName As String
                    Dim ldtb_Priority As DataTable
                    Dim ldtrow As DataRow
                    ldtb_Priority = cboPriority.DataSource
                    ldtrow = ldtb_Priority.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & PriorityID
                    ls_PriorityName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = PriorityID
                    ldtrow.Item("usrcName") = ls_PriorityName
                    ldtb_Priority.Rows.Add(ldtrow)
                    cboPriority.SelectedValue = PriorityID
                    wb_Reload_Priority = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same find-or-append pattern for cboRegion over usrChild. A missing id is added and sets
    ''' wb_Reload_Region.
    ''' </summary>
    Private Sub wp_SetCboRegion(ByVal RegionID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If RegionID = 0 Then
                cboRegion.SelectedValue = -1
            Else
                cboRegion.SelectedValue = RegionID
                If cboRegion.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_RegionName As String
                    Dim ldtb_Region As DataTable
                    Dim ldtrow As DataRow
                    ldtb_Region = cboRegion.DataSource
                    ldtrow = ldtb_Region.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & RegionID
                    ls_RegionName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = RegionID
                    ldtrow.Item("usrcName") = ls_RegionName
                    ldtb_Region.Rows.Add(ldtrow)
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
    ''' Same find-or-append pattern for cboEnqStage over usrChild. A missing id is added and sets
    ''' wb_Reload_Stage.
    ''' </summary>
    Private Sub wp_SetCboEnqStage(ByVal LeadStageID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If LeadStageID = 0 Then
                cboEnqStage.SelectedValue = -1
            Else
                cboEnqStage.SelectedValue = LeadStageID
                If cboEnqStage.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_EnqStageName As String
                    Dim ldtb_EnqStage As DataTable
                    Dim ldtrow As DataRow
                    ldtb_EnqStage = cboEnqStage.DataSource
                    ldtrow = ldtb_EnqStage.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & LeadStageID
                    ls_EnqStageName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = LeadStageID
                    ldtrow.Item("usrcName") = ls_EnqStageName
                    ldtb_EnqStage.Rows.Add(ldtrow)
                    cboEnqStage.SelectedValue = LeadStageID
                    wb_Reload_Stage = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same find-or-append pattern for cboEnqType over usrChild. A missing id is added and sets
    ''' wb_Reload_EnquiryType.
    ''' </summary>
    Private Sub wp_SetCboEnqType(ByVal LeadTypeID As Int64)
        Me.Cursor = Cursors.WaitCursor
        Try
            If LeadTypeID = 0 Then
                cboEnqType.SelectedValue = -1
            Else
                cboEnqType.SelectedValue = LeadTypeID
                If cboEnqType.SelectedIndex = -1 Then
                    Dim ls_str As String
                    Dim ls_EnqTypeName As String
                    Dim ldtb_EnqType As DataTable
                    Dim ldtrow As DataRow
                    ldtb_EnqType = cboEnqType.DataSource
                    ldtrow = ldtb_EnqType.NewRow()
                    ls_str = "SELECT usrcName FROM usrChild WHERE usrcID=" & LeadTypeID
                    ls_EnqTypeName = clsDataStore.Access.GetSingleValue(ls_str)
                    ldtrow.Item("usrcID") = LeadTypeID
                    ldtrow.Item("usrcName") = ls_EnqTypeName
                    ldtb_EnqType.Rows.Add(ldtrow)
                    cboEnqType.SelectedValue = LeadTypeID
                    wb_Reload_EnquiryType = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "Interface Methods and Properties "


    ''' <summary>
    ''' Runs the checks in a fixed order: entry-count limit, name, e-mail, team (edition 5 only),
    ''' then assigned-to. It stops at the first failure, marks the control through ErrNewEnquiry and
    ''' switches to the first tab. If an exception is raised, the message is shown and the function
    ''' falls through to return the Boolean default, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim ls_Message As String = ""
        Try
            ' The count limit applies only when lg_LicenseType is 1 and lg_Edition is not 1.
            If lg_LicenseType = 1 And lg_Edition <> 1 Then
                Dim ll_count As Int64
                Dim ls_sql As String
                ls_sql = "SELECT COUNT(*) FROM Enquiry"
                ll_count = clsDataStore.Access.GetSingleValue(ls_sql)
                ' Example: with log_DataLock at 50 and 50 Enquiry rows, the count is not below the
                ' limit, so saving is refused.
                If ll_count >= log_DataLock Then
                    Dim ll_Resp As Int64
                    ll_Resp = MsgBox("You have reached the maximum limit of " & log_DataLock & " trial entries." & vbNewLine & _
                    "If you wish to purchase the product, kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail us now ?" _
                    , MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "QuotationTracker")
                    ' On Yes, a mailto URI carrying Product_Edition in its subject is handed to
                    ' gp_ProcessInfo. Either answer still returns False.
                    If ll_Resp = MsgBoxResult.Yes Then
                        Dim ls_Body As String
                        ls_Body = "mailto:sales@vendor.example?subject=Interested to buy QuotationTracker " + Product_Edition + " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        gp_ProcessInfo(ls_Body)
                        Me.Cursor = Cursors.Arrow
                    End If
                    Return False
                End If
            End If

            ' Trim makes a name of only spaces count as empty.
            If Trim(txtName.Text) = "" Then


                wf_Isvalid = False
                ErrNewEnquiry.SetError(txtName, "Enter a Name")
                utcNewEnquiry.Tabs(0).Selected = True
                txtName.Focus()
                Return False
            Else
                ErrNewEnquiry.SetError(txtName, "")
            End If

            ' E-mail is optional. It is checked only when text is present: first the separators
            ' between addresses, then each address's format.
            If Trim(txtEmailId.Text) <> "" Then
                If ClsValidation.IsVaildEmailSeperator(txtEmailId.Text) = True Then
                    If Not ClsValidation.IsValidEmail(txtEmailId.Text) Then
                        ErrNewEnquiry.SetError(txtEmailId, "Please enter valid email Id")
                        utcNewEnquiry.Tabs(0).Selected = True
                        Return False

                    End If
                Else
                    ErrNewEnquiry.SetError(txtEmailId, "Email ID should be seperator by ,and ;")
                    utcNewEnquiry.Tabs(0).Selected = True
                    Return False
                End If

            Else
                ' An empty e-mail box clears any error left by an earlier failed check.
                ErrNewEnquiry.SetError(txtEmailId, "")
            End If

            ' Team is required only in edition 5, the only edition whose title logic uses teams.
            If lg_Edition = 5 Then
                If cboTeam.SelectedIndex = -1 Then
                    ErrNewEnquiry.SetError(cboTeam, "Please select Team")
                    utcNewEnquiry.Tabs(0).Selected = True
                    cboTeam.Focus()
                    Return False
                End If
            End If
            ' The " - UNASSIGNED - " row counts as a selection here, so only an empty selection
            ' fails.
            If cboEmpAssignedTo.SelectedIndex = -1 Then
                ErrNewEnquiry.SetError(cboEmpAssignedTo, "Please select Assigned To")
                utcNewEnquiry.Tabs(0).Selected = True
                cboEmpAssignedTo.Focus()
                Return False

            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Function

    ''' <summary>
    ''' Loads cboEmpAssignedTo with active employees who may be assigned leads, and leaves nothing
    ''' selected.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee()
        Dim Sql As String
        Dim dtb_Employee As New DataTable
        Me.Cursor = Cursors.WaitCursor

        Try
            ' A disabled combo keeps its current list. The GoTo jumps past the query, but the
            ' cursor is still restored.
            If cboEmpAssignedTo.Enabled = False Then
                GoTo GoExit
            End If
            Sql = "SELECT empID,empName from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            If lg_Edition <> 1 Then
                ' UNION removes duplicates, so the constant row appears once however many Employee
                ' rows there are. The ORDER BY sorts the combined result by name.
                Sql = Sql & " UNION  SELECT '0',' - UNASSIGNED - '  from Employee  ORDER BY Employee.empName "
            End If
            dtb_Employee = clsDataStore.Access.FillStatement(Sql)
            cboEmpAssignedTo.DataSource = dtb_Employee
            cboEmpAssignedTo.ValueMember = "empID"
            cboEmpAssignedTo.DisplayMember = "empName"
            ' Clears the selection so wf_Isvalid fails until a choice is made or a setter selects
            ' an id.
            cboEmpAssignedTo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

GoExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds the combo to the empID/empName columns, holding only rows whose empID is 0. This keeps
    ''' the schema that wp_SetCboAssignedTo needs to append an employee.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee_Blank()
        Dim Sql As String
        Dim dtb_Employee As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try
            Sql = "SELECT empID,empName from Employee WHERE empID= 0"
            dtb_Employee = clsDataStore.Access.FillStatement(Sql)
            cboEmpAssignedTo.DataSource = dtb_Employee
            cboEmpAssignedTo.ValueMember = "empID"
            cboEmpAssignedTo.DisplayMember = "empName"
            cboEmpAssignedTo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists active employees whose coordinator is the current user (ObjectForm.gl_EmpID). Unlike
    ''' wp_Fill_Combo_Employee, it does not filter on empAssignLeads.
    ''' </summary>
    Private Sub wp_cbo_CoordinatorEmployee()
        Dim Sql As String
        Dim dtb_Employee As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try
            Sql = "SELECT empID,empName from Employee WHERE empCoordinator_empID=" & ObjectForm.gl_EmpID & " AND empIsActive =" & ClsValueParser.BooleanValue(True)
            If lg_Edition <> 1 Then
                Sql = Sql & " UNION SELECT '0',' - UNASSIGNED - ' FROM Employee ORDER BY Employee.empName "
            End If
            dtb_Employee = clsDataStore.Access.FillStatement(Sql)
            cboEmpAssignedTo.DataSource = dtb_Employee
            cboEmpAssignedTo.ValueMember = "empID"
            cboEmpAssignedTo.DisplayMember = "empName"
            cboEmpAssignedTo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Stores the first active, lead-assignable employee coordinated by the current user, ordered
    ''' by name, as the title employee, along with that employee's empShowNoTeam flag.
    ''' </summary>
    Private Sub wp_set_Coordinator_FirstEmployee()
        Dim Sql As String
        Dim dtb_Employee As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try
            Sql = "SELECT Top 1 empID,empName,empShowNoTeam from Employee WHERE empCoordinator_empID=" & ObjectForm.gl_EmpID & " AND empIsActive =" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & " order by empName "
            dtb_Employee = clsDataStore.Access.FillStatement(Sql)
            ' With no matching employee, Rows(0) throws. The catch shows the message, and the
            ' title fields keep their earlier values.
            wl_Title_empID = dtb_Employee.Rows(0)("empID")
            ws_Title_empName = dtb_Employee.Rows(0)("empName")
            wb_Title_Employee_ShowNoTeam = dtb_Employee.Rows(0)("empShowNoTeam")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the title team for the current user: their default team if it is active and they belong
    ''' to it, otherwise -1 with " - ALL - ".
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()

        Dim ll_TeamCount As Int64
        Dim Sql As String
        Dim dtb_TeamEmployee As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try
            ' The WHERE test on temp.empID drops rows where the LEFT JOIN found no match. The
            ' count therefore covers only active teams the user belongs to.
            Sql = " SELECT Count(t.tID) from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " _
                  & " WHERE temp.empID = " & ObjectForm.gl_EmpID & " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            ll_TeamCount = clsDataStore.Access.GetSingleValue(Sql)
            ' Zero teams gives the -1/" - ALL - " pair, which wp_SetIcon turns into the "ALL"
            ' title when the employee id is also -1.
            If ll_TeamCount = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            Else
                ' Returns a row only when the user's default team is active and the user is a
                ' member of it.
                Sql = "SELECT t.tID,t.tName from Employee emp LEFT JOIN Team t on emp.empDefaultTeam_tid = t.tID " _
                    & "  LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " _
                    & " WHERE emp.empID = " & ObjectForm.gl_EmpID & " And temp.empID = " & ObjectForm.gl_EmpID & " And t.tIsActive = " & ClsValueParser.BooleanValue(True)

                dtb_TeamEmployee = clsDataStore.Access.FillStatement(Sql)
                ' Example: a default team the user has left returns no row, so this falls back to
                ' -1 and " - ALL - ".
                If dtb_TeamEmployee.Rows.Count > 0 Then
                    wl_Title_TeamID = dtb_TeamEmployee.Rows(0)("tID")
                    ws_Title_TeamName = dtb_TeamEmployee.Rows(0)("tName")
                Else

                    wl_Title_TeamID = -1
                    ws_Title_TeamName = " - ALL - "

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
