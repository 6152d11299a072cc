''' <summary>
''' Lets the user tick open leads (Enquiry rows with enqStatus_syscID = 0 and an assigned employee)
''' in grdEnquiry and move them to another employee, and in the Team edition another team, writing
''' one EnquiryReassignHistory row per lead. CallingFrm ("My", "Team" or "Organization") and the
''' wl_Title_* scope fields decide which leads every loader shows; Load seeds the scope, applies
''' rights, fills and styles the grid, and builds the search lists. Save or Ctrl+R runs wf_Isvalid,
''' asks frmAssignDetails for the target, then calls wp_ReassignEnquiry, wp_Notify and a grid reload
''' in that order. A draggable search panel reruns the same scoped query with extra conditions.
''' </summary>
Public Class frmReAssignEnquiry
    Implements ITransaction
    ''' <summary>
    ''' Table bound to the grid by wp_FillGrdEnquiry, which chkExEmployee_CheckedChanged later
    ''' empties. wp_FillSearchData binds a different table, so after a search or Show All this field
    ''' no longer holds the rows the grid is showing.
    ''' </summary>
    Private dt_Enquiry As DataTable
    ''' <summary>
    ''' Set back to 0 after each finished reassignment and when the form closes; no method in this
    ''' file reads it.
    ''' </summary>
    Private wl_EnqID As Long
    ''' <summary>
    ''' These three flags, together with bw_Modify and bw_Delete, are passed to wf_CheckModuleRights
    ''' along with the module that matches CallingFrm. Their values afterwards decide whether btnNew
    ''' and btnSave are enabled, both on load and in wp_CheckRightsOnGridClick.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' Backing store for CallingFrm. Every Select Case in the form tests it against "My", "Team"
    ''' and "Organization"; any other value matches none of those branches.
    ''' </summary>
    Private ls_callingfrm As String
    ''' <summary>
    ''' Count of rows reassigned by the last wp_ReassignEnquiry run. It is reset to 0 at the start
    ''' of each run and is then put into the SMS and mail texts, so three ticked rows give "3 Leads
    ''' have been Re-Assigned to you."
    ''' </summary>
    Private wl_LeadCount As Long

    ''' <summary>
    ''' Scope of the form, shared by wp_SetIcon, wp_FillEmployee, wp_FillGrdEnquiry and wp_Search.
    ''' The value -1 means no filter: Organization with both ids at -1 shows every open lead, and
    ''' "My" with team -1 ignores the team. In the Team and Organization cases, an employee id of 0
    ''' means the whole team given by wl_Title_TeamID. These fields are set by wp_set_Title_onLoad
    ''' and changed by tsptitle_Click.
    ''' </summary>
    Private wl_Title_empID As Long
    Private ws_Title_empName As String
    ''' <summary>
    ''' Starts as gb_Employee_ShowNoTeam for "My". It is handed to frmSetTitleMy and refreshed from
    ''' frmSetTitleOrganization after OK.
    ''' </summary>
    Private wb_Title_Employee_ShowNoTeam As Boolean
    Private wl_Title_TeamID As Long
    Private ws_Title_TeamName As String

    ''' <summary>
    ''' Target of the reassignment, copied from frmAssignDetails after it closes. The team id is
    ''' read from the dialog only in the Team edition. In other editions it keeps its earlier value,
    ''' starting at 0, which still passes the "&gt;= 0" test in wp_ReAssignDetails.
    ''' </summary>
    Private wl_TeamID_To As Long
    Private wl_EmpID_To As Long
    Private ws_EmpName_To As String
    ''' <summary>
    ''' Reason typed in frmAssignDetails. It is stored in erhReason with each single quote doubled,
    ''' so "it's" is written as 'it''s'.
    ''' </summary>
    Private ws_Reason As String

    ''' <summary>
    ''' Signature texts added at the end of the notification mail and SMS. They are loaded once by
    ''' wp_SetValues_CP, and only in the Team edition, which is also the only edition in which
    ''' wp_Notify sends anything.
    ''' </summary>
    Private ws_CP_MailSignature_Employee As String
    Private ws_CP_SMSSignature_Employee As String

    ''' <summary>
    ''' Read by Load, by every scope and rights method, and by Closing to decide which global
    ''' reference to clear, so it has to be assigned before the form is shown.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal Value As String)
            ls_callingfrm = Value
        End Set
    End Property
#Region " -Validation- "
    ''' <summary>
    ''' Scans the first grid column for a ticked row and stops at the first one found. When nothing
    ''' is ticked, it shows a message, puts the error icon on the grid and returns False; otherwise
    ''' it clears the icon and returns True. If an exception is caught, the function ends without a
    ''' Return, so it gives the Boolean default, False. wp_ReassignEnquiry calls it a second time,
    ''' so a failing check can show the message twice.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim RowIndex As Integer = 0
        Dim chk As Boolean = False
        Dim row As DataGridViewRow
        Try
            For Each row In grdEnquiry.Rows
                If row.Cells.Item(0).Value = True Then
                    chk = True
                    Exit For
                End If
            Next
            If chk = False Then
                MsgBox("Select a lead to re-assign.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                errProvider.SetError(grdEnquiry, "Select a lead to re-assign.")

                Return False
            Else
                errProvider.SetError(grdEnquiry, "")
                Return True
            End If


        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
#End Region
#Region "wp_ReAssignDetails"
    ''' <summary>
    ''' Drives one reassignment. It shows frmAssignDetails modally, copies the chosen employee,
    ''' team, reason and notify flags, and acts only when a target employee was picked. The steps
    ''' run in a fixed order: update the rows, notify (which needs wl_LeadCount and wl_EmpID_To from
    ''' the update), reload the grid, reapply the column styles, reapply the rights, and untick
    ''' select-all.
    ''' </summary>
    Private Sub wp_ReAssignDetails()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim frmAssignDetails As New frmAssignDetails
            ' Passing the caller type lets the dialog know which scope it serves. Enabling the
            ' reason field makes pReason meaningful for the history insert.
            frmAssignDetails.pCallingFrm = CallingFrm
            frmAssignDetails.pIsReasonEnable = True
            frmAssignDetails.Text = "Re Assign Details"
            frmAssignDetails.ShowDialog()
            wl_EmpID_To = frmAssignDetails.pEmpID
            ws_EmpName_To = frmAssignDetails.pEmployeeName
            ' Only the Team edition reads a team from the dialog; in other editions the history
            ' rows receive whatever wl_TeamID_To already held.
            If lg_Edition = LICENSE.Team Then
                wl_TeamID_To = frmAssignDetails.pTeamID
            End If
            ws_Reason = frmAssignDetails.pReason
            Dim Employee_Mail As Boolean = frmAssignDetails.pEmployeeMail
            Dim Employee_SMS As Boolean = frmAssignDetails.pEmployeeSMS
            ' Both ids must be valid before anything is written. For example, employee 12 with
            ' team 3 goes ahead, while employee 0, such as a dialog closed without a choice,
            ' leaves every lead untouched.
            If wl_TeamID_To >= 0 And wl_EmpID_To > 0 Then
                wp_ReassignEnquiry()
                wp_Notify(Employee_SMS, Employee_Mail)
                wl_EnqID = 0
                ' Reloading drops the reassigned leads from view only when the new owner falls
                ' outside the current scope. Otherwise they reappear with the new name in the
                ' Assigned To column.
                wp_FillGrdEnquiry()
                ' Rebinding regenerates the query columns, so the headers, widths and the names
                ' "Select" and "EnqID" that wp_ReassignEnquiry looks up must be applied again
                ' after every bind.
                wp_AddTableStyles()
                wp_CheckRightsOnLoad()
                chkbxSelectAll.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "Toolbar & Window Settings"
#Region "wp_SetIcon"
    ''' <summary>
    ''' Sets the toolbar icon, tooltip and two-line title from CallingFrm and the scope fields.
    ''' Outside the Team edition it always uses the Organization icon and shows either " - ALL - "
    ''' or the chosen employee name. It ends by setting the Arrow cursor, which also ends any wait
    ''' cursor still showing from earlier steps of Load.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim Calling_Frm As String
            If lg_Edition = LICENSE.Team Then
                Calling_Frm = CallingFrm
                Select Case Calling_Frm

                    Case "My"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My Re-Assign" & ControlChars.NewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"
                        ' Both Ifs run in turn, so a selected employee wins over the team line.
                        ' Team 5 with employee 0 shows the team "(All Employees)", while team 5
                        ' with employee 9 shows the employee's name followed by the team name in
                        ' brackets.
                        If Not (wl_Title_TeamID = 0) Then
                            tsptitle.Text = "Team Re-Assign" & ControlChars.NewLine & ws_Title_TeamName & " " & "(All Employees)"
                        End If
                        If Not (wl_Title_empID = 0) Then
                            tsptitle.Text = "Team Re-Assign" & ControlChars.NewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"
                        ' The order of the tests matters: -1/-1 means the whole organization,
                        ' employee 0 means a whole team, and anything else means one employee
                        ' within a team.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Re-Assign" & ControlChars.NewLine & " - ALL - "
                        ElseIf wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization Re-Assign" & ControlChars.NewLine & ws_Title_TeamName & " " & "(All Employees)"
                        Else
                            tsptitle.Text = "Organization Re-Assign" & ControlChars.NewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else
                tspIcon.Image = My.Resources.OrgMenu2018a
                tspIcon.ToolTipText = "Organization"
                If wl_Title_empID = -1 Then
                    tsptitle.Text = "Re-Assign" & ControlChars.NewLine & " - ALL - "
                Else
                    tsptitle.Text = "Re-Assign" & ControlChars.NewLine & ws_Title_empName
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#End Region
#Region "ITransaction"

    ''' <summary>
    ''' This method and wp_Delete, wp_Edit and wp_Retrieve have empty bodies, so calling them
    ''' through ITransaction has no effect on this form.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Unticking chkbxSelectAll raises its CheckedChanged event only if it was ticked, and only
    ''' then are all row boxes cleared. ClearSelection removes the row highlight, not the ticks.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            chkbxSelectAll.Checked = False
            grdEnquiry.ClearSelection()
            errProvider.SetError(grdEnquiry, "")
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub


    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Through ITransaction this fills only the two employee combos; Load itself never fills them.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        wp_FillEmployee()
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region
    
#Region "WP Check"
    ''' <summary>
    ''' Looks up the rights for the module that matches CallingFrm, then enables or disables the
    ''' buttons. When gl_ProfileID is -1, it returns at once and leaves the buttons in their current
    ''' state. Because the second block changes btnSave only when both flags agree, btnSave ends up
    ''' following bw_Add: Add True with Modify False leaves Save enabled, and Add False with Modify
    ''' True leaves it disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID = -1 Then Exit Sub

            Select Case CallingFrm
                Case "My"
                    wf_CheckModuleRights(MODULES_.ReAssign_My, bw_Add, bw_Modify, bw_Delete)
                Case "Team"
                    wf_CheckModuleRights(MODULES_.ReAssign_Team, bw_Add, bw_Modify, bw_Delete)
                Case "Organization"
                    wf_CheckModuleRights(MODULES_.ReAssign_Organization, bw_Add, bw_Modify, bw_Delete)
            End Select

            If bw_Add = False Then
                btnNew.Enabled = False
                btnSave.Enabled = False

            ElseIf bw_Add = True Then
                btnNew.Enabled = True
                btnSave.Enabled = True
            End If

            If (bw_Modify = False And bw_Add = False) Then
                btnSave.Enabled = False

            ElseIf (bw_Modify = True And bw_Add = True) Then
                btnSave.Enabled = True
            End If

            Dim ls_SQL As String
            Dim blnCanView As Boolean
            ' A separate check on the Employees module's prCanView right decides whether the two
            ' buttons that open frmEmployee can be used.
            ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & CInt(Modules.Employees) & " AND profID = " & gl_ProfileID
            blnCanView = clsDataStore.Access.GetSingleValue(ls_SQL)
            If (blnCanView = True) Then
                btnAddFromEmployee.Enabled = True
                btnAddToEmployee.Enabled = True
            Else
                btnAddFromEmployee.Enabled = False
                btnAddToEmployee.Enabled = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_AddTableStyles"
    ''' <summary>
    ''' The grid columns are indexed by position. Column 0 is the Select tick column and is not part
    ''' of any query; columns 1 to 8 are the eight fields in select order: enqID, enqDate, the
    ''' formatted enqTime, enqName, enqContactPerson, enqAmount, the team name and empName. Every
    ''' query bound to the grid must keep this field order, or the headers and the cell names used
    ''' by wp_ReassignEnquiry will point at the wrong data.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try

            grdEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdEnquiry
                .Columns(0).HeaderText = "Select"
                .Columns(0).Resizable = DataGridViewTriState.[False]
                .Columns(0).Width = 50
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' wp_ReassignEnquiry finds the tick column by this name.
                .Columns(0).Name = "Select"
                .Columns(1).HeaderText = "Lead No."
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.[True]
                .Columns(1).Width = 150
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' wp_ReassignEnquiry reads the lead id by this name, so it must stay on the enqID
                ' column.
                .Columns(1).Name = "EnqID"
                .Columns(2).HeaderText = "Date"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.[True]
                .Columns(2).Width = 150
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 3 holds the time that ClsFieldParser.FormatTimeField produces; it is
                ' bound but never shown.
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.[True]
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Contact Person"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.[True]
                .Columns(5).Width = 150
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Amount"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.[True]
                .Columns(6).Width = 150
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                
                ' Outside the Team edition, the queries fill this column with the empty literal
                ' aliased as [Team], so hiding it only hides blanks while keeping the index of
                ' column 8 the same.
                If lg_Edition = LICENSE.Team Then
                    .Columns(7).HeaderText = "Team"
                    .Columns(7).ReadOnly = True
                    .Columns(7).Resizable = DataGridViewTriState.[True]
                    .Columns(7).Width = 120
                    .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(7).Visible = False
                End If

                .Columns(8).HeaderText = "Assigned To"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.[True]
                .Columns(8).Width = 150
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_FillEmployee"
    ''' <summary>
    ''' Loads the employees for both combos: active employees left-joined to their leads and
    ''' narrowed by the current scope. DISTINCT covers empID, empName and tID together, so an
    ''' employee with leads in two teams appears twice. With a team filter, only employees who have
    ''' a lead in that team remain, because the condition on Enquiry.tID rejects rows where the join
    ''' found no lead.
    ''' </summary>
    Private Sub wp_FillEmployee()
        Try
            Dim ls_SQL As String
            ls_SQL = ""
            ls_SQL = " SELECT Distinct(emp.empID), emp.empName, Enquiry.tID " & _
                     " FROM Employee emp" & _
                     " LEFT JOIN Enquiry ON Enquiry.empID=emp.empID " & _
                     " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " "

            If lg_Edition = LICENSE.Team Then
                If CallingFrm = "Team" Then
                    ' In the Team case the team filter is added only when the whole team is in
                    ' scope. When one employee is selected, the list covers all active employees.
                    If wl_Title_empID = 0 Then
                        ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                    End If
                ElseIf CallingFrm = "Organization" Then
                    ' Organization uses the same three cases as wp_FillGrdEnquiry: everything, one
                    ' team, or one employee within a team.
                    If (wl_Title_empID = -1) And (wl_Title_TeamID = -1) Then
                        ls_SQL &= ""
                    ElseIf (wl_Title_empID = 0) Then
                        ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                    Else
                        ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                    End If
                End If
            End If
            ls_SQL &= " ORDER BY empName ASC"

            ' Each combo gets the result of its own FillStatement call instead of sharing one
            ' object. Two controls bound to the same DataTable share a position in the form's
            ' BindingContext, and picking in one would move the other.
            cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboEmpolyeeFrom.DisplayMember = "EmpName"
            cboEmpolyeeFrom.ValueMember = "EmpId"
            cboEmployeeTo.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboEmployeeTo.DisplayMember = "EmpName"
            cboEmployeeTo.ValueMember = "EmpId"
            ' Binding selects the first row automatically; ending with index -1 leaves the combo
            ' blank until the user picks. The Count guard matters because setting index 0 on an
            ' empty list throws.
            If cboEmpolyeeFrom.Items.Count > 0 Then
                cboEmpolyeeFrom.SelectedIndex = 0
                cboEmpolyeeFrom.SelectedIndex = -1
            End If
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If


        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_FillGrdEnquiry"
    ''' <summary>
    ''' Loads the open leads for the current scope into dt_Enquiry and binds the grid. Both edition
    ''' variants return the same eight fields in the same order, so wp_AddTableStyles fits either
    ''' one. Filters are appended per caller, and the list is ordered newest lead id first. The
    ''' caller must run wp_AddTableStyles afterwards.
    ''' </summary>
    Private Sub wp_FillGrdEnquiry()
        Try
            Dim ls_SQL As String
            ls_SQL = String.Empty
            If lg_Edition = LICENSE.Team Then
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Team.tName, Employee.empName " & _
                "FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID>0 "
            Else
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, '' AS [Team], Employee.empName " & _
                         "FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID>0 "
            End If

            If lg_Edition = LICENSE.Team Then

                Select Case CallingFrm
                    ' "My" always filters on the employee. For example, employee 7 with team -1
                    ' adds only "AND Enquiry.empID =7", while team 4 also adds "AND Enquiry.tID
                    ' =4".
                    Case "My"
                        ls_SQL &= " AND Enquiry.empID =" & wl_Title_empID
                        If Not (wl_Title_TeamID = -1) Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If (wl_Title_empID = -1) And (wl_Title_TeamID = -1) Then
                            ls_SQL &= ""
                        ElseIf (wl_Title_empID = 0) Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                ' Outside the Team edition only the employee narrows the list, and -1 means all
                ' employees. wp_Search uses the test "> 0" here instead.
                If Not wl_Title_empID = -1 Then
                    ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID & " "
                End If
            End If
           
            ls_SQL &= " ORDER BY Enquiry.EnqId DESC"

            dt_Enquiry = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_Enquiry
            ' Removes the automatic first-row highlight after binding; the tick boxes start empty
            ' because the column is not bound to data.
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_CheckRightsOnGridClick"
    ''' <summary>
    ''' Makes btnSave follow the modify right alone. As on load, it does nothing when gl_ProfileID
    ''' is -1.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID = -1 Then Exit Sub
            If bw_Modify = True Then
                btnSave.Enabled = True

            ElseIf bw_Modify = False Then
                btnSave.Enabled = False

            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_GiveHeaderNameToGrid"
    ''' <summary>
    ''' Binds an empty result with the full column set: the condition 1 &lt;&gt; 1 matches no row,
    ''' so the grid keeps its headers and styles but shows no leads. The two variants match
    ''' wp_FillGrdEnquiry so that the column indexes stay the same.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Try

            Dim ls_SQL As String
            ls_SQL = String.Empty
            If lg_Edition = LICENSE.Team Then
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Team.tName, Employee.empName " & _
                "FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE 1 <> 1"
            Else
                ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, '' AS [Team], Employee.empName " & _
                        "FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE 1 <> 1"
            End If

            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()
            ls_SQL = Nothing
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_SetBackColor"
    Private Sub wp_SetBackColor()
        Try
            ' The colour comes from the shared gc_BackColor, so the form matches the rest of the
            ' application.
            BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Runs on every resize and passes a caption chosen by CallingFrm to gp_SetFormTitle. An
    ''' unrecognised caller sends an empty caption.
    ''' </summary>
    Private Sub frmReAssignEnquiry_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_Title As String = ""
        Try
            Select Case CallingFrm

                Case "My"
                    ls_Title = "My Reassign"
                Case "Team"
                    ls_Title = "Team Reassign"
                Case "Organization"
                    ls_Title = "Organization Reassign"
            End Select
            Call gp_SetFormTitle(Me, ls_Title)

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
   
#Region "frmReAssignEnquiry_KeyDown"
    ''' <summary>
    ''' Escape asks before closing. The Ctrl shortcuts act only when the matching button is both
    ''' enabled and visible, so they obey the same rights as the mouse. Because Load hides btnNew,
    ''' Ctrl+N has no effect once the form is open.
    ''' </summary>
    Private Sub frmReAssignEnquiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                Dim ll_Result As Long = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If ll_Result = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData includes the modifier keys, so this matches Ctrl+N exactly and not
                    ' Ctrl+Shift+N.
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then

                            wp_New()

                        End If
                    Case Keys.Control Or Keys.R
                        If btnSave.Enabled And btnSave.Visible Then


                            ' This is the same validation and dialog path as btnSave_Click, but
                            ' without first moving focus out of the grid.
                            If wf_Isvalid() = True Then
                                wp_ReAssignDetails()
                            End If


                        End If
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then
                            wp_ShowSearch()
                        End If

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "frmReAssignEnquiry_Load"
    ''' <summary>
    ''' The order of the steps matters. The scope fields must be set before wp_SetIcon,
    ''' wp_FillGrdEnquiry and the rights check read CallingFrm. Column styles can only be applied
    ''' after the grid has data, and the search lists and signatures must be ready before the panel
    ''' or a notification uses them. Employee combos are not filled here.
    ''' </summary>
    Private Sub frmReAssignEnquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            ' Keeps the floating search panel above the grid whenever it is made visible.
            uegbReAssignSearch.BringToFront()
            wp_set_Title_onLoad()
            wp_CheckRightsOnLoad()
            wp_SetIcon()
            wp_FillGrdEnquiry()
            wp_AddTableStyles()
            chkbxSelectAll.Checked = False
            wp_SetControlEdition()
            wp_FillSearch_Combo()
            wp_FillSearch_Text()
            btnNew.Visible = False
            wp_SetValues_CP()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Sub
#End Region
#Region "frmReAssignEnquiry_Closing"
    ''' <summary>
    ''' Clears the global reference that matches CallingFrm, plus the shared ObjFrmReAssignEnquiry.
    ''' Any code that tests these globals for Nothing then treats the form as closed.
    ''' </summary>
    Private Sub frmReAssignEnquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_EnqID = 0

            Select Case CallingFrm

                Case "My"
                    go_frmReAssign_My = Nothing
                Case "Team"
                    ObjFrmReAssignEnquiry_Team = Nothing
                Case "Organization"
                    ObjFrmReAssignEnquiry_Org = Nothing
            End Select
            ObjFrmReAssignEnquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "cboEmpolyeeFrom_SelectionChangeCommitted"


    ''' <summary>
    ''' The grid query reads the scope fields, not this combo's value. Choosing an employee
    ''' therefore reruns the same scoped list, restyles it and clears every tick.
    ''' </summary>
    Private Sub cboEmpolyeeFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmpolyeeFrom.SelectionChangeCommitted
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            wp_FillGrdEnquiry()
            wp_AddTableStyles()
            chkbxSelectAll.Checked = False
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region
#Region "btnNew_Click"
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_New"
    ''' <summary>
    ''' Resets the ticks and the error icon, then leaves the grid empty with its headers kept.
    ''' </summary>
    Private Sub wp_New()
        Try

            Me.wp_Clear()
            Me.wp_GiveHeaderNameToGrid()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "btnSave_Click"
    ''' <summary>
    ''' Moving focus out of the grid makes it end the current cell edit. A tick the user has just
    ''' clicked is then stored in the cell value before wf_Isvalid reads it.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            chkbxSelectAll.Focus()
            If wf_Isvalid() = True Then
                wp_ReAssignDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region
#Region "wp_ReassignEnquiry"
    ''' <summary>
    ''' For each ticked row, it reads the lead's current empID and tID for the history, then updates
    ''' the owner and inserts the history row inside one transaction per lead. When row 3 fails,
    ''' rows 1 and 2 have already passed CommitTransaction, and the Catch rolls back only the
    ''' current transaction. wl_LeadCount counts only the rows that were committed. The cells are
    ''' found by the names set in wp_AddTableStyles.
    ''' </summary>
    Private Sub wp_ReassignEnquiry()
        Dim ll_empid As Long
        Dim ll_teamid As Long
        Dim row As DataGridViewRow
        Dim ls_SQL As String = String.Empty
        Dim clsDS As New clsDataStore.Access.Transaction
        Dim ldt_EnqEmpId As New DataTable
        Try
            wl_LeadCount = 0
            If wf_Isvalid() = False Then
                Exit Sub
            End If

            For Each row In grdEnquiry.Rows
                If row.Cells("Select").Value = True Then
                    ls_SQL = "Select empID, tID FROM Enquiry WHERE enqID=" & row.Cells("EnqID").Value
                    ldt_EnqEmpId = clsDataStore.Access.FillStatement(ls_SQL)
                    ' When the lookup returns no row, ll_empid and ll_teamid keep the previous
                    ' row's values, or 0 before the first match. A NULL in either column fails the
                    ' conversion to Long and goes to the Catch.
                    If ldt_EnqEmpId.Rows.Count > 0 Then
                        ll_empid = ldt_EnqEmpId.Rows(0)("empID")
                        ll_teamid = ldt_EnqEmpId.Rows(0)("tID")
                    End If
                    clsDS.BeginTransaction()
                    clsDS.UpdateStatement("UPDATE Enquiry SET EmpID=" & wl_EmpID_To & " ,tID= " & wl_TeamID_To & " WHERE EnqID=" & row.Cells("EnqID").Value)
                    ' The date is written as today's date in the text form yyyy-MM-dd, without the
                    ' time. The reason's quotes are doubled so the literal stays closed.
                    clsDS.InsertStatement("INSERT INTO EnquiryReassignHistory (erhDate,enqID,empID_From,empID_To, tID_From, tID_To, erhReason) VALUES ('" & Format(Now.Date, "yyyy-MM-dd") & "'," & row.Cells("EnqID").Value & "," & ll_empid & "," & wl_EmpID_To & "," & ll_teamid & "," & wl_TeamID_To & ",'" & ws_Reason.Replace("'", "''") & "')")
                    clsDS.CommitTransaction()
                    wl_LeadCount += 1
                End If
            Next
            
            ' The message names only the target employee, whatever the number of leads moved.
            MsgBox("Lead has been Reassigned To  " & ws_EmpName_To, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "QuotationTracker")
            errProvider.SetError(grdEnquiry, "")

        Catch ex As Exception
            clsDS.RollbackTransaction()
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "wp_Notify"
    ''' <summary>
    ''' Sends notifications only in the Team edition, and only the kinds chosen in frmAssignDetails,
    ''' mail first. Each helper catches its own errors, so a failed mail still lets the SMS be
    ''' tried.
    ''' </summary>
    Private Sub wp_Notify(ByVal Employee_SMS As Boolean, ByVal Employee_Mail As Boolean)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If (lg_Edition = LICENSE.Team) Then
                If (Employee_Mail = True) Then wp_Notify_Employee_Mail()
                If (Employee_SMS = True) Then wp_Notify_Employee_SMS()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_Notify_Employee_SMS"
    ''' <summary>
    ''' Reads the target employee's mobile number and texts the lead count plus the SMS signature. A
    ''' NULL number becomes the empty string, and no SMS is sent. When the employee row is missing,
    ''' Rows(0) throws and the error is shown in the message box. The empSMSLead column is fetched
    ''' but does not affect sending.
    ''' </summary>
    Private Sub wp_Notify_Employee_SMS()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_empsms As String
        Dim ldt_empsms As DataTable
        Dim ls_Sql_Empsms As String
        Dim ls_Message As String
        Dim objSendempsms As clsApp.Utility.SMS.Employee
        Try
            objSendempsms = New clsApp.Utility.SMS.Employee
            ldt_empsms = New DataTable
            ls_Sql_Empsms = " SELECT empMobileNo, empSMSLead FROM EMPLOYEE " & _
                        "WHERE empID= " & wl_EmpID_To
            ldt_empsms = clsDataStore.Access.FillStatement(ls_Sql_Empsms)
            If IsDBNull(ldt_empsms.Rows(0)("empMobileNo")) Then
                ls_empsms = ""
            Else
                ls_empsms = ldt_empsms.Rows(0)("empMobileNo")
            End If
            If Not (ls_empsms = "") Then
                ' For example, wl_LeadCount 2 gives "2 Leads have been Re-Assigned to you.", then
                ' a login hint and, after a blank line, the signature.
                ls_Message = (wl_LeadCount) & " Leads have been Re-Assigned to you." & ControlChars.NewLine & "Login to QuotationTracker for more details. " & ControlChars.NewLine & ControlChars.NewLine & ws_CP_SMSSignature_Employee
                objSendempsms.SendSMS(ls_empsms, ls_Message)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_Notify_Employee_Mail"
    ''' <summary>
    ''' Same pattern as the SMS helper: it reads the name and address of wl_EmpID_To, skips sending
    ''' when the address is NULL, and builds a subject and body that both carry wl_LeadCount. The
    ''' body ends with the mail signature.
    ''' </summary>
    Private Sub wp_Notify_Employee_Mail()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_Email As String
        Dim ls_Name As String
        Dim ls_EmailBody As String
        Dim ls_EmailSub As String
        Dim ldt_Email As DataTable
        Dim ls_Sql_Email As String
        Dim objSenderEmail As clsApp.Utility.Mail.Employee
        Try
            objSenderEmail = New clsApp.Utility.Mail.Employee
            ldt_Email = New DataTable
            ls_Sql_Email = " SELECT empName, empEmail,empEmailLead FROM EMPLOYEE " & _
                        "WHERE empID= " & wl_EmpID_To
            ldt_Email = clsDataStore.Access.FillStatement(ls_Sql_Email)
            If IsDBNull(ldt_Email.Rows(0)("empName")) Then
                ls_Name = ""
            Else
                ls_Name = ldt_Email.Rows(0)("empName")
            End If

            If IsDBNull(ldt_Email.Rows(0)("empEmail")) Then
                ls_Email = ""
            Else
                ls_Email = ldt_Email.Rows(0)("empEmail")
            End If

            If Not (ls_Email = "") Then
                ls_EmailSub = "QuotationTracker" & " : " & (wl_LeadCount) & " Leads Re-Assigned to you."
                ls_EmailBody = "Hi " & ls_Name & "," & ControlChars.NewLine & ControlChars.NewLine & (wl_LeadCount) & " Leads have been re-assigned to you." & ControlChars.NewLine & ControlChars.NewLine & "Login to QuotationTracker for more details " & ControlChars.NewLine & ControlChars.NewLine & ws_CP_MailSignature_Employee
                objSenderEmail.SendMail(ls_Email, ls_EmailSub, ls_EmailBody)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "btnClose_Click"

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_Close"
    ''' <summary>
    ''' Me.Close raises the Closing handler, which clears the global references.
    ''' </summary>
    Private Sub wp_Close()
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "grdEnquiry_CellClick"
    Private Sub grdEnquiry_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick

    End Sub
#End Region
#Region "btnAddFromEmployee_Click"
    ''' <summary>
    ''' Keeps a single employee form through the global ObjFrmEmployee. It creates and shows it as
    ''' an MDI child of ow_Main the first time, and only focuses it afterwards.
    ''' btnAddToEmployee_Click does the same.
    ''' </summary>
    Private Sub btnAddFromEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFromEmployee.Click
        Try
            If IsNothing(ObjFrmEmployee) Then
                ObjFrmEmployee = New frmEmployee
                ObjFrmEmployee.MdiParent = ow_Main
                ObjFrmEmployee.Show()
            Else
                ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "btnRefreshFromEmployee_Click"
    ''' <summary>
    ''' Reloads the From list through wp_RefreshCombo, empties the grid while keeping its headers,
    ''' and clears the To choice, so no lead list from the old From employee stays on screen.
    ''' </summary>
    Private Sub btnRefreshFromEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFromEmployee.Click
        Try
            wp_RefreshCombo(1)
            grdEnquiry.DataSource = Nothing
            wp_GiveHeaderNameToGrid()
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
            cboEmpolyeeFrom.Focus()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "btnAddToEmployee_Click"
    Private Sub btnAddToEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToEmployee.Click
        Try
            If IsNothing(ObjFrmEmployee) Then
                ObjFrmEmployee = New frmEmployee
                ObjFrmEmployee.MdiParent = ow_Main
                ObjFrmEmployee.Show()
            Else
                ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "btnRefreshToEmployee_Click"
    Private Sub btnRefreshToEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshToEmployee.Click
        Try
            wp_RefreshCombo(2)
            cboEmployeeTo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_RefreshCombo"
    ''' <summary>
    ''' Reloads one employee combo: 1 is the From combo and 2 is the To combo. For "Team", the list
    ''' is the active members of teams led by gl_EmpID, plus that employee, added through UNION ALL.
    ''' The final ORDER BY sorts the combined rows, and the leader can appear twice when also listed
    ''' as a member. "Organization" lists every active employee. "My" has no case here.
    ''' </summary>
    Private Sub wp_RefreshCombo(ByVal number As Short)
        Dim ls_SQL As String = ""
        Try

            Select Case CallingFrm
                Case "Team"
                    ls_SQL = "SELECT Employee.empID,empName " & _
                              " FROM (Employee " & _
                               " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                                " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & gl_EmpID & "" & _
                                " AND empIsActive = " & ClsValueParser.BooleanValue(True) & ""
                    ls_SQL &= " UNION ALL " & _
                             " SELECT Employee.empID,Employee.empName " & _
                              " FROM Employee" & _
                               " WHERE empID = " & gl_EmpID & "" & _
                                " ORDER BY empName ASC "

                Case "Organization"
                    ls_SQL = " SELECT empID, empName FROM Employee " & _
                             " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            End Select
            Select Case number
                Case 1
                    cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    cboEmpolyeeFrom.DisplayMember = "empName"
                    cboEmpolyeeFrom.ValueMember = "empID"
                    If cboEmpolyeeFrom.Items.Count > 0 Then
                        cboEmpolyeeFrom.SelectedIndex = 0
                        cboEmpolyeeFrom.SelectedIndex = -1
                    End If
                Case 2
                    cboEmployeeTo.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    cboEmployeeTo.DisplayMember = "empName"
                    cboEmployeeTo.ValueMember = "empID"
                    If cboEmployeeTo.Items.Count > 0 Then
                        cboEmployeeTo.SelectedIndex = 0
                        cboEmployeeTo.SelectedIndex = -1
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "chkExEmployee_CheckedChanged"
    ''' <summary>
    ''' Ticking the box lists inactive employees too, because the queries drop the empIsActive
    ''' condition. Unticking it restores the active-only lists. Both paths clear the rows of
    ''' dt_Enquiry, which empties the grid only while the grid is still bound to that table. They
    ''' also leave both combos unselected. The handler runs on any change of Checked, including
    ''' changes made in code.
    ''' </summary>
    Private Sub chkExEmployee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExEmployee.CheckedChanged
        Dim ls_SQL As String = ""
        Try
            If (chkExEmployee.Checked = True) Then
                Select Case CallingFrm
                    Case "Team"
                        ' The second part of the union is not filtered on activity either, so the
                        ' leader always appears.
                        ls_SQL = "SELECT Employee.empID,empName " & _
                                  " FROM (Employee " & _
                                   " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                    " WHERE Team.empID = " & gl_EmpID & "" & _
                                    " UNION ALL " & _
                                   " SELECT Employee.empID,Employee.empName " & _
                                    " FROM Employee" & _
                                   " WHERE empID = " & gl_EmpID & "" & _
                                    " ORDER BY empName ASC "
                    Case "Organization"
                        ls_SQL = "SELECT empID, empName FROM Employee ORDER BY empName"
                End Select

                cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                cboEmpolyeeFrom.DisplayMember = "EmpName"
                cboEmpolyeeFrom.ValueMember = "EmpId"

            End If
            If Not chkExEmployee.Checked Then
                Select Case CallingFrm
                    Case "Team"
                        ls_SQL = "SELECT Employee.empID,empName " & _
                                   " FROM (Employee " & _
                                    " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                                     " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                     " WHERE Team.empID = " & gl_EmpID & "" & _
                                     " AND empIsActive = " & ClsValueParser.BooleanValue(True) & ""
                        ls_SQL &= " UNION ALL " & _
                                  " SELECT Employee.empID,Employee.empName " & _
                                   " FROM Employee" & _
                                    " WHERE empID = " & gl_EmpID & "" & _
                                     " ORDER BY empName ASC "

                    Case "Organization"
                        ls_SQL = "SELECT empID, empName FROM Employee " & _
                                 " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
                End Select
                cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                cboEmpolyeeFrom.DisplayMember = "EmpName"
                cboEmpolyeeFrom.ValueMember = "EmpId"

            End If
            If Not IsNothing(dt_Enquiry) Then
                dt_Enquiry.Clear()
            End If
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
            If cboEmpolyeeFrom.Items.Count > 0 Then
                cboEmpolyeeFrom.SelectedIndex = 0
                cboEmpolyeeFrom.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region
#Region "chkbxSelectAll_CheckedChanged"
    ''' <summary>
    ''' Copies the tick state to column 0 of every grid row. The Indeterminate state matches neither
    ''' test and changes nothing.
    ''' </summary>
    Private Sub chkbxSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxSelectAll.CheckedChanged
        Try


            If chkbxSelectAll.CheckState = CheckState.Checked Then
                Dim row As DataGridViewRow

                For Each row In grdEnquiry.Rows
                   
                    row.Cells.Item(0).Value = True

                Next

            End If
            If chkbxSelectAll.CheckState = CheckState.Unchecked Then
                Dim row As DataGridViewRow

                For Each row In grdEnquiry.Rows

                    row.Cells.Item(0).Value = False


                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "wp_SetControlEdition"
    ''' <summary>
    ''' Shows or hides the controls for each edition. Because the four add and refresh buttons are
    ''' hidden again after the Select Case, only chkExEmployee, and for Lite also Label3 and
    ''' txtReason, depend on the edition. Editions not listed, such as Standard, keep their designer
    ''' visibility.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case LICENSE.Lite
                    chkExEmployee.Visible = False
                    btnAddFromEmployee.Visible = False
                    btnRefreshFromEmployee.Visible = False
                    btnAddToEmployee.Visible = False
                    btnRefreshToEmployee.Visible = False
                    Label3.Visible = False
                    txtReason.Visible = False
                Case LICENSE.Free
                    chkExEmployee.Visible = False
                    btnAddFromEmployee.Visible = False
                    btnRefreshFromEmployee.Visible = False
                    btnAddToEmployee.Visible = False
                    btnRefreshToEmployee.Visible = False
                Case LICENSE.Pro
                    chkExEmployee.Visible = False
                    btnAddFromEmployee.Visible = False
                    btnRefreshFromEmployee.Visible = False
                    btnAddToEmployee.Visible = False
                    btnRefreshToEmployee.Visible = False
                Case LICENSE.Team
                    chkExEmployee.Visible = False
                    btnAddFromEmployee.Visible = False
                    btnRefreshFromEmployee.Visible = False
                    btnAddToEmployee.Visible = False
                    btnRefreshToEmployee.Visible = False
            End Select
            btnAddFromEmployee.Visible = False
            btnRefreshFromEmployee.Visible = False
            btnAddToEmployee.Visible = False
            btnRefreshToEmployee.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region
#Region "frmReAssignEnquiry"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The toolbar exists only after InitializeComponent has run, so the custom renderer has to
        ' be assigned here.
        TlStrip.Renderer = New ClsToolbarRenderer
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region "wp_set_Title_onLoad"
    ''' <summary>
    ''' Seeds the scope fields for a new form. In the Team edition, "My" means the current employee
    ''' across all teams, "Team" means the first team the user leads, and "Organization" means
    ''' everything. Outside the Team edition, only "Organization" is set to all employees, and the
    ''' other callers keep the default 0. The wait cursor set here is ended later by wp_SetIcon.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ls_CallingForm As String
            If lg_Edition = LICENSE.Team Then
                ls_CallingForm = CallingFrm
                Select Case ls_CallingForm
                    Case "My"
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName
                        wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam

                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "
                    Case "Team"

                        wp_set_Team_FirstTeam()


                    Case "Organization"
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1
                End Select
            Else
                If CallingFrm = "Organization" Then
                    wl_Title_empID = -1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
#End Region
#Region "wp_set_My_FirstTeam"
    ''' <summary>
    ''' Counts the active teams that gl_EmpID belongs to. Both branches set the team id to -1 and
    ''' differ only in the label, " - NO TEAM - " for zero teams and " - ALL - " otherwise.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim wl_count As Long
        Dim ldt_data As New DataTable
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim ls_Sql As String = " SELECT Count(t.tID)  from Team t" & _
                                   " LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                                   " WHERE temp.empID = " & gl_EmpID & _
                                   " And t.tIsActive = " & ClsValueParser.BooleanValue(True)

            wl_count = clsDataStore.Access.GetSingleValue(ls_Sql)
            If wl_count = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
#End Region
#Region "wp_set_Team_FirstTeam"
    ''' <summary>
    ''' Takes the alphabetically first active team whose leader is gl_EmpID and scopes the form to
    ''' the whole team, with the employee id set to 0. When the user leads no active team, Rows(0)
    ''' throws, the message is shown, and the scope fields keep their earlier values.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim ldt_TeamID As New DataTable
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim ls_Sql As String = "SELECT Top 1 tID,tName from Team WHERE empID=" & gl_EmpID & " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " order by tName "

            ldt_TeamID = clsDataStore.Access.FillStatement(ls_Sql)
            wl_Title_TeamID = ldt_TeamID.Rows(0)("tID")
            ws_Title_TeamName = ldt_TeamID.Rows(0)("tName")
            wl_Title_empID = 0
            ws_Title_empName = ""
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
#End Region
#Region "tsptitle_Click"

    ''' <summary>
    ''' Opens the scope dialog that matches CallingFrm and edition, seeded with the current scope.
    ''' Only after OK are the new values copied back and the icon, grid and styles rebuilt. The
    ''' dialog is disposed either way, and wp_Clear always runs, so ticks are lost even on Cancel.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            Dim ls_CallingForm As String
            If lg_Edition = LICENSE.Team Then
                ls_CallingForm = CallingFrm
                Select Case ls_CallingForm
                    Case "My"
                        Dim frmsetTitle As New frmSetTitleMy
                        frmsetTitle.pTeamID = wl_Title_TeamID
                        frmsetTitle.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                        frmsetTitle.ShowDialog()


                        ' The "My" dialog can change only the team; the employee stays the
                        ' logged-in user.
                        If (frmsetTitle.pIsOkAction = True) Then
                            wl_Title_TeamID = frmsetTitle.pTeamID
                            ws_Title_TeamName = frmsetTitle.pTeamName
                            wp_SetIcon()
                            wp_FillGrdEnquiry()
                            wp_AddTableStyles()
                        End If
                        frmsetTitle.Dispose()
                        frmsetTitle = Nothing

                    Case "Team"
                        Dim frmsetTitle As New frmSetTitleTeam
                        frmsetTitle.pTeamID = wl_Title_TeamID
                        frmsetTitle.pEmpID = wl_Title_empID
                        frmsetTitle.ShowDialog()
                        If (frmsetTitle.pIsOkAction = True) Then
                            wl_Title_TeamID = frmsetTitle.pTeamID
                            ws_Title_TeamName = frmsetTitle.pTeamName
                            wl_Title_empID = frmsetTitle.pEmpID
                            ws_Title_empName = frmsetTitle.pEmpName
                            wp_SetIcon()
                            wp_FillGrdEnquiry()
                            wp_AddTableStyles()
                        End If
                        frmsetTitle.Dispose()
                        frmsetTitle = Nothing
                    Case "Organization"
                        Dim frmsetTitle As New frmSetTitleOrganization
                        frmsetTitle.pTeamID = wl_Title_TeamID
                        frmsetTitle.pEmpID = wl_Title_empID
                        frmsetTitle.ShowDialog()
                        If (frmsetTitle.pIsOkAction = True) Then
                            wl_Title_empID = frmsetTitle.pEmpID
                            ws_Title_empName = frmsetTitle.pEmpName
                            wb_Title_Employee_ShowNoTeam = frmsetTitle.pEmpShowNoTeam
                            wl_Title_TeamID = frmsetTitle.pTeamID
                            ws_Title_TeamName = frmsetTitle.pTeamName
                            wp_SetIcon()
                            wp_FillGrdEnquiry()
                            wp_AddTableStyles()
                        End If
                        frmsetTitle.Dispose()
                        frmsetTitle = Nothing
                End Select
                wp_Clear()
            Else
                If CallingFrm = "Organization" Then

                    Dim frmsetTitle As New frmSetTitleOrganization_Others
                    frmsetTitle.pEmpID = wl_Title_empID
                    frmsetTitle.ShowDialog()
                    If (frmsetTitle.pIsOkAction = True) Then
                        wl_Title_empID = frmsetTitle.pEmpID
                        ws_Title_empName = frmsetTitle.pEmpName
                        wp_SetIcon()
                        wp_FillGrdEnquiry()
                        wp_AddTableStyles()
                    End If
                    frmsetTitle.Dispose()
                    frmsetTitle = Nothing

                End If
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "cboSearchText_SelectionChangeCommitted"

    ''' <summary>
    ''' The ID column was added without a type, so the values are stored as strings and converted by
    ''' the Select Case. ID 0 is "(none)": it disables and empties the search text so that wp_Search
    ''' adds no text condition.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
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
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "cboSearchCombo_SelectionChangeCommitted"
    ''' <summary>
    ''' ID 0 disables the value list and clears its choice. IDs 1 to 7 load the matching lookup into
    ''' cboSearchValue, and the same IDs pick the column in wp_Search, so both lists must stay in
    ''' step.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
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
                    wp_FillSearch_CustomerName()
                Case 2
                    wp_FillSearch_CustomerType()
                Case 3
                    wp_FillSearch_Region()
                Case 4
                    wp_FillSearch_Source()
                Case 5
                    wp_FillSearch_Priority()
                Case 6
                    wp_FillSearch_LeadStage()
                Case 7
                    wp_FillSearch_LeadType()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_LeadType"
    ''' <summary>
    ''' Fills cboSearchValue with the active usrChild rows under the LeadType parent, sorted by name
    ''' and left unselected. wp_Search turns the chosen usrcID into a condition on enqType_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.LeadType & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_CustomerName"
    ''' <summary>
    ''' Lists active customers. The chosen cusID becomes an equality condition on Enquiry.cusID in
    ''' wp_Search.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "wp_FillSearch_CustomerType"
    ''' <summary>
    ''' Lists the active child values under the CustomerType parent, which are matched against
    ''' enqCustType_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.CustomerType & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "wp_FillSearch_Region"
    ''' <summary>
    ''' Lists the active child values under the Region parent, which are matched against
    ''' enqRegion_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_Region()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.Region & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_Source"
    ''' <summary>
    ''' Lists the active child values under the Source parent, which are matched against
    ''' enqSource_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_Source()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.Source & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_Priority"
    ''' <summary>
    ''' Lists the active child values under the Priority parent, which are matched against
    ''' enqPriority_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.Priority & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_LeadStage"
    ''' <summary>
    ''' Lists the active child values under the LeadStage parent, which are matched against
    ''' enqStage_usrcID.
    ''' </summary>
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & usrValues.LeadStage & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "uegbReAssignSearch_MouseMove"

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the search panel. On opening, it expands the panel, places it 600 pixels left of the
    ''' toolbar's right edge and 10 below its top, and focuses the customer name box. On closing,
    ''' focus returns to the grid.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try

            If uegbReAssignSearch.Visible = False Then
                uegbReAssignSearch.Visible = True
                uegbReAssignSearch.Expanded = True
                uegbReAssignSearch.Location = New System.Drawing.Point(TlStrip.Right - 600, TlStrip.Top + 10)

                txtCusName.Focus()
            Else
                uegbReAssignSearch.Visible = False
                grdEnquiry.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Point inside the search panel where the left button went down, used as the grab point while
    ''' dragging.
    ''' </summary>
    Private wp_CommissionGroupStartPosition As New System.Drawing.Point()

    ''' <summary>
    ''' Resets the grab point on every press and records it only for the left button.
    ''' </summary>
    Private Sub uegbReAssignSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbReAssignSearch.MouseDown

        Try
            wp_CommissionGroupStartPosition = New System.Drawing.Point()
            If e.Button = Windows.Forms.MouseButtons.Left Then
                wp_CommissionGroupStartPosition = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub uegbReAssignSearch_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbReAssignSearch.MouseMove
        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Moves the panel by the distance the mouse moved from the grab point. A press at
                ' (20,5) followed by a move to (35,9) shifts it by (15,4). e.Location is relative
                ' to the panel, which moves with the mouse, so every move is measured against the
                ' same grab point.
                uegbReAssignSearch.Location += CType(e.Location - CType(wp_CommissionGroupStartPosition, Size), Size)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            uegbReAssignSearch.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_Text"
    ''' <summary>
    ''' Builds the list of text search fields. Each ID is fixed to one Enquiry column in wp_Search,
    ''' so sorting by label does not change which field is searched. Standard and Lite pass the IDs
    ''' of Mobile, Website and Reffered By to gp_RemoveRow_SearchCombo.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim rowNew As DataRow
        Dim dt As New DataTable
        Try
            dt.Columns.Add.ColumnName = "ID"
            dt.Columns.Add.ColumnName = "SearchByText"

            rowNew = dt.NewRow()
            rowNew("ID") = 0
            rowNew("SearchByText") = "(none)"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 1
            rowNew("SearchByText") = "Contact Person"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 2
            rowNew("SearchByText") = "Address"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 3
            rowNew("SearchByText") = "Telephone"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 4
            rowNew("SearchByText") = "Mobile"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 5
            rowNew("SearchByText") = "Email"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 6
            rowNew("SearchByText") = "Website"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 7
            rowNew("SearchByText") = "Reffered By"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 8
            rowNew("SearchByText") = "Notes"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            dt.DefaultView.Sort = "SearchByText ASC"
            ' DefaultView.ToTable copies the rows in the sorted order, so the combo shows them
            ' alphabetically.
            dt = dt.DefaultView.ToTable

            Select Case lg_Edition
                Case LICENSE.Standard
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 6)
                    gp_RemoveRow_SearchCombo(dt, 7)
                Case LICENSE.Lite
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 6)
                    gp_RemoveRow_SearchCombo(dt, 7)
            End Select

            cboSearchText.DataSource = dt
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            cboSearchText.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearch_Combo"
    ''' <summary>
    ''' Builds the list of lookup search fields in the same way. Its IDs 1 to 7 must match both
    ''' cboSearchCombo_SelectionChangeCommitted and the lookup cases in wp_Search. Each edition
    ''' passes a different set of IDs to gp_RemoveRow_SearchCombo.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim rowNew As DataRow
        Dim dt As New DataTable

        Try
            dt.Columns.Add.ColumnName = "ID"
            dt.Columns.Add.ColumnName = "SearchByCombo"

            rowNew = dt.NewRow()
            rowNew("ID") = 0
            rowNew("SearchByCombo") = "(none)"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 1
            rowNew("SearchByCombo") = "Customer"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 2
            rowNew("SearchByCombo") = "Customer Type"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 3
            rowNew("SearchByCombo") = "Region"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 4
            rowNew("SearchByCombo") = "Source"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 5
            rowNew("SearchByCombo") = "Priority"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 6
            rowNew("SearchByCombo") = "Stage"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            rowNew = dt.NewRow()
            rowNew("ID") = 7
            rowNew("SearchByCombo") = "Lead Type"
            dt.Rows.Add(rowNew)
            rowNew = Nothing

            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable

            Select Case lg_Edition
                Case LICENSE.Standard
                    gp_RemoveRow_SearchCombo(dt, 1)
                    gp_RemoveRow_SearchCombo(dt, 2)
                    gp_RemoveRow_SearchCombo(dt, 3)
                    gp_RemoveRow_SearchCombo(dt, 5)
                    gp_RemoveRow_SearchCombo(dt, 6)
                    gp_RemoveRow_SearchCombo(dt, 7)
                Case LICENSE.Lite
                    gp_RemoveRow_SearchCombo(dt, 2)
                    gp_RemoveRow_SearchCombo(dt, 3)
                    gp_RemoveRow_SearchCombo(dt, 5)
                    gp_RemoveRow_SearchCombo(dt, 6)
                    gp_RemoveRow_SearchCombo(dt, 7)
                Case LICENSE.Free
                    gp_RemoveRow_SearchCombo(dt, 7)
                Case LICENSE.Pro
                    gp_RemoveRow_SearchCombo(dt, 7)
            End Select

            cboSearchCombo.DataSource = dt
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
#End Region
#Region "btnSearch_Click"
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_Search"
    ''' <summary>
    ''' Rebuilds the scoped open-lead query used by wp_FillGrdEnquiry and passes it to
    ''' ClsConditionBuilder as the base. It adds one condition for the customer name, one for the
    ''' chosen text field and one for the chosen lookup value. showAll skips all three. A rejected
    ''' search string sets the error icon and exits. The Finally still runs, but the cursor reset at
    ''' the end is skipped; the calling button handlers restore it.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        Dim ls_SQL As String
        Dim CB As New ClsConditionBuilder

        Try
            Dim ls_CallingForm As String
            Try
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                If lg_Edition = LICENSE.Team Then
                    ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Team.tName, Employee.empName " & _
                    "FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID>0 "
                Else
                    ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, '' AS [Team], Employee.empName " & _
                             "FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID  WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID>0 "
                End If

                If lg_Edition = LICENSE.Team Then

                    ls_CallingForm = CallingFrm
                    Select Case ls_CallingForm
                        Case "My"
                            ls_SQL &= " AND Enquiry.empID =" & wl_Title_empID
                            If Not (wl_Title_TeamID = -1) Then
                                ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            End If
                        Case "Team"
                            If wl_Title_empID = 0 Then
                                ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            Else
                                ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                                ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                            End If
                        Case "Organization"
                            If (wl_Title_empID = -1) And (wl_Title_TeamID = -1) Then
                                ls_SQL &= ""
                            ElseIf (wl_Title_empID = 0) Then
                                ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            Else
                                ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                                ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                            End If
                    End Select
                Else
                    ' Outside the Team edition the employee filter applies only for ids above 0,
                    ' while wp_FillGrdEnquiry tests for "not -1".
                    If wl_Title_empID > 0 Then
                        ls_SQL &= " and Enquiry.Empid = " & wl_Title_empID
                    End If
                End If
                CB.BaseQuery = ls_SQL
                If Not showAll Then
                    If Not txtCusName.Text = "" Then

                        ' HasSpecialChr guards the Contains match. The error text lists the
                        ' characters refused: quote, asterisk and both square brackets.
                        If HasSpecialChr(txtCusName.Text) = True Then
                            errProvider.SetError(txtCusName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                            Exit Sub
                        Else

                            errProvider.SetError(txtCusName, "")
                            CB.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtCusName.Text.Replace("'", "''"), Nothing, True)

                        End If
                    Else
                        errProvider.SetError(txtCusName, "")
                    End If


                    If Not txtSearchValue.Text = "" Then
                        If HasSpecialChr(txtSearchValue.Text) = True Then
                            errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                            Exit Sub
                        Else

                            errProvider.SetError(txtSearchValue, "")
                            ' The value chosen in cboSearchText picks the Enquiry column that
                            ' receives a Contains match. With no field chosen, no case matches,
                            ' and the typed text is ignored.
                            Select Case cboSearchText.SelectedValue
                                Case 1
                                    CB.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 2
                                    CB.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 3
                                    CB.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 4
                                    CB.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 5
                                    CB.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 6
                                    CB.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 7
                                    CB.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                                Case 8
                                    CB.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                            End Select
                        End If
                    End If

                    ' With nothing picked, SelectedValue is Nothing and no lookup condition is
                    ' added. Lookup ids are compared with Equals as numbers.
                    If Not IsNothing(cboSearchValue.SelectedValue) Then

                        Select Case cboSearchCombo.SelectedValue
                            Case 1
                                CB.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 2
                                CB.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 3
                                CB.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 4
                                CB.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 5
                                CB.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 6
                                CB.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                            Case 7
                                CB.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        End Select

                    End If
                End If
                ' GetQuery returns the base query with the added conditions, and the ordering is
                ' appended after them, so newest leads come first, as in the normal load.
                ls_SQL = CB.GetQuery()
                ls_SQL &= " order by Enquiry.enqID desc"
                wp_FillSearchData(ls_SQL)
                wp_AddTableStyles()

            Catch ex As Exception
                MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
            End Try
        Finally
            ls_SQL = Nothing
            CB = Nothing
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_FillSearchData"

    ''' <summary>
    ''' The parameter has no type, so it is an Object, expected to hold SQL text. The grid is bound
    ''' to a new table and dt_Enquiry is left unchanged, which is why later code that clears
    ''' dt_Enquiry no longer affects the grid.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim dtenq As New DataTable
            dtenq = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dtenq
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
#End Region
#Region "btnShowAll_Click"

    ''' <summary>
    ''' Shows every open lead within the current scope. The search boxes keep their text but are
    ''' ignored for this call.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            wp_Search(True)
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region
#Region "wp_SetValues_CP"
    ''' <summary>
    ''' Loads the employee mail and SMS signatures from the sscText5 column of SystemSettingsChild,
    ''' keyed by the sscValues ids. A NULL becomes the empty string. This runs only in the Team
    ''' edition, the same condition that wp_Notify checks.
    ''' </summary>
    Private Sub wp_SetValues_CP()
        Dim ls_SQL As String
        Dim Result As Object
        Try
            If (lg_Edition = LICENSE.Team) Then
                ls_SQL = "Select sscText5 FROM SystemSettingsChild WHERE sscID= " & sscValues.EmailSign_Employee
                Result = clsDataStore.Access.GetSingleValue(ls_SQL)
                If IsDBNull(Result) Then
                    ws_CP_MailSignature_Employee = ""
                Else
                    ws_CP_MailSignature_Employee = Result
                End If
                Result = Nothing


                ls_SQL = "Select sscText5 FROM SystemSettingsChild WHERE sscID= " & sscValues.SMSSign_Employee
                Result = clsDataStore.Access.GetSingleValue(ls_SQL)
                If IsDBNull(Result) Then
                    ws_CP_SMSSignature_Employee = ""
                Else
                    ws_CP_SMSSignature_Employee = Result
                End If
                Result = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
#End Region
End Class
