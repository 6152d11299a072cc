' Builds the in-memory tables behind the two ad hoc grids, shapes the form's controls and remark
' limits to the licensed edition in lg_Edition and the license type in lg_LicenseType, lets the
' search panel be shown and dragged, and runs employee activation and deactivation. wp_DataTable
' replaces odt_Team and odt_Employee with new empty tables on every call and binds each to its
' grid through a filtered view. Deactivation first needs a selected employee in wl_EmpID, then
' passes count queries to clsDataStore.Access.CanDeleteStatements, and updates the Employee row
' only after the user confirms. The Activate and Deactivate menu handlers block both actions for
' trial licenses before calling wp_Active or wp_Deactivate.
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Color
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Excel
Imports System.IO.File
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster
#Region "PRIVATE VARIABLE"
    ''' <summary>
    ''' Holds the mouse position inside SearchBox at the last left-button press, which
    ''' SearchBox_MouseMove uses as the grab point while dragging.
    ''' </summary>
    Private ll_mloc As New Point
    Private wb_Reload_Designation As Boolean = False
    Private wb_Reload_Coordinator As Boolean = False
#End Region
#Region " DataTable Setup"
    '********** Purpose of this Function is to Set the Datatable.
    Private Sub wp_DataTable()
        ' Both tables are rebuilt from scratch here, so any rows bound before this call are
        ' dropped when the grids are re-bound below.
        Try
            '****** Team Found *****
            odt_Team = New DataTable
            ' ATStaticId is a local row key with no database value: auto-increment from seed 1
            ' with the default step of 1 gives the first added row 1, the next 2, and so on. As
            ' the primary key, it rejects duplicates and allows Rows.Find lookups.
            odt_Team.Columns.Add.ColumnName = "ATStaticId"
            odt_Team.Columns.Item("ATStaticId").DataType = GetType(System.Int64)
            odt_Team.PrimaryKey = New DataColumn() {odt_Team.Columns("ATStaticId")}
            odt_Team.Columns("ATStaticId").AutoIncrement = True
            odt_Team.Columns("ATStaticId").AutoIncrementSeed = 1

            odt_Team.Columns.Add.ColumnName = "AttID"
            odt_Team.Columns.Item("AttID").DataType = GetType(System.Int64)
            ' New rows carry 0 here until a real value is assigned.
            odt_Team.Columns.Item("AttID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName = "AttReportingTo_EmpID"
            odt_Team.Columns.Item("AttReportingTo_EmpID").DataType = GetType(System.Int64)
            odt_Team.Columns.Item("AttReportingTo_EmpID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName = "tID"
            odt_Team.Columns.Item("tID").DataType = GetType(System.Int64)
            odt_Team.Columns.Item("tID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName = "tName"
            odt_Team.Columns.Item("tName").DataType = GetType(System.String)
            odt_Team.Columns.Item("tName").DefaultValue = 0

            ' Rows are marked deleted by setting this flag rather than being removed, so they stay
            ' in the table while the view filter hides them.
            odt_Team.Columns.Add.ColumnName = "IsDeleted"
            odt_Team.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            odt_Team.Columns.Item("IsDeleted").DefaultValue = False


            ' Binding only after every column exists lets the grid build its layout from the
            ' complete schema.
            wp_FillAdhocTeam()

            '****** Employee Found *****
            odt_Employee = New DataTable
            odt_Employee.Columns.Add.ColumnName = "ATStaticId"
            odt_Employee.Columns.Item("ATStaticId").DataType = GetType(System.Int64)
            odt_Employee.PrimaryKey = New DataColumn() {odt_Employee.Columns("ATStaticId")}
            odt_Employee.Columns("ATStaticId").AutoIncrement = True
            odt_Employee.Columns("ATStaticId").AutoIncrementSeed = 1

            odt_Employee.Columns.Add.ColumnName = "AteID"
            odt_Employee.Columns.Item("AteID").DataType = GetType(System.Int64)
            odt_Employee.Columns.Item("AteID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName = "AteReportingTo_EmpID"
            odt_Employee.Columns.Item("AteReportingTo_EmpID").DataType = GetType(System.Int64)
            odt_Employee.Columns.Item("AteReportingTo_EmpID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName = "empID"
            odt_Employee.Columns.Item("empID").DataType = GetType(System.Int64)
            odt_Employee.Columns.Item("empID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName = "empName"
            odt_Employee.Columns.Item("empName").DataType = GetType(System.String)
            odt_Employee.Columns.Item("empName").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName = "IsDeleted"
            odt_Employee.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            odt_Employee.Columns.Item("IsDeleted").DefaultValue = False

            wp_FillAdohcEmployee()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_FillAdhocTeam()
        Try
            ' A DataTable bound as a data source is shown through its DefaultView, so rows with
            ' IsDeleted True stay in odt_Team but no longer appear in grdAdhocTeam.
            odt_Team.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdAdhocTeam.DataSource = odt_Team
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_FillAdohcEmployee()
        Try
            ' Same soft-delete filter as the team grid, applied to odt_Employee before it is bound
            ' to grdAdhocEmployee.
            odt_Employee.DefaultView.RowFilter = "IsDeleted=FALSE"
            grdAdhocEmployee.DataSource = odt_Employee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "wp_SetBackColor"
    ''' <summary>
    ''' Paints the form and toolbar in the shared gc_BackColor. For the search box header and
    ''' content areas, BackColor2 sets white as the second colour Infragistics uses when a gradient
    ''' style applies.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor

            Me.SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor2 = White

            Me.SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderExpandedAppearance.BackColor2 = White

            Me.SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.SearchBox.ContentAreaAppearance.BackColor2 = White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "wp_SetRemarkLength"
    ''' <summary>
    ''' Maps the edition to the remark length limit. For example, Manufactury allows 500 characters,
    ''' and an edition not listed leaves MaxLength unchanged. The cursor is reset after the Try
    ''' block, so it is restored even when an exception is caught.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case eEdition.Marathon
                    txtRemarks.MaxLength = 100
                Case eEdition.Sprint
                    txtRemarks.MaxLength = 250
                Case eEdition.Sprint2020
                    txtRemarks.MaxLength = 250
                Case eEdition.Enterprise
                    txtRemarks.MaxLength = 250
                Case eEdition.Manufactury
                    txtRemarks.MaxLength = 500
                Case eEdition.EnterpriseSprint2025
                    txtRemarks.MaxLength = 1000
            End Select

            ' Shows "used/limit", e.g. 42 characters under Sprint gives "42/250". Lowering
            ' MaxLength does not shorten text already in the box, so the first number can exceed
            ' the second.
            Me.lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " wp_SetControlEdition"
    '*********** Purpose of this funtion is to Set Control Visibility.
    Private Sub wp_SetControlEdition()
        ' Controls are only hidden, disabled or moved here and never restored, so a later call
        ' with another edition cannot undo an earlier one. An exception stops the remaining lines
        ' of the case and shows the message. A trial license hides the employee options dropdown
        ' whatever the edition.
        Try
            If lg_LicenseType = eLicenseType.Trial Then
                tsddbEmpOptions.Visible = False
            End If

            Select Case lg_Edition

                ' Marathon strips the form furthest: it hides four tabs, the contact, date, leave,
                ' customer and target fields, the designation and coordinator controls and the
                ' deactivate menu item, then moves the email row up into the freed space.
                Case eEdition.Marathon
                    '****** Profile Tab *****
                    Me.btnAddProfile.Visible = False
                    Me.btnProfileRefresh.Visible = False

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Adhoc").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("EmployeeTeam").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Notes").Visible = False
                    Me.chkIsActive.Visible = False
                    Me.lblMobileNo.Visible = False
                    Me.txtMobNo.Visible = False
                    Me.lblJoiningDate.Visible = False
                    Me.dtpJoiningDate.Visible = False
                    Me.lblLeavingDate.Visible = False
                    Me.dtpLeavingDate.Visible = False
                    Me.lblLeavingReason.Visible = False
                    Me.cboLeaveReason.Visible = False
                    Me.btnAddLeaveReason.Visible = False
                    Me.btnAddLeaveReason.Visible = False
                    Me.lblShowCustomer.Visible = False
                    Me.cboShowCustomer.Visible = False
                    Me.lblMonthlyTarget.Visible = False
                    Me.txtMonthlyTarget.Visible = False
                    ' All positions and sizes in this method are fixed pixel values that depend on
                    ' the designer layout. Moving a control in the designer means updating these
                    ' numbers as well.
                    Me.cboProfile.Width = 301

                    Me.lblEmail.Location = New Point(26, 170)
                    Me.txtEmail.Location = New Point(134, 167)

                    '****** Searching Control *****
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblSearchText.Visible = False
                    Me.cboSearchText.Visible = False
                    Me.txtSearchValue.Visible = False

                    ' With the combo search controls hidden, the name search box, its label and
                    ' the buttons are moved into a compact layout that fits a 350-pixel-wide
                    ' panel.
                    Me.lblTypeName.Location = New Point(20, 11)
                    Me.txtSearchName.Location = New Point(88, 8)
                    Me.txtSearchName.Size = New Size(192, 23)
                    Me.btnSearch.Location = New Point(205, 46)

                    Me.btnShowAll.Location = New Point(19, 46)
                    Me.btnSearchClose.Location = New Point(298, 5)

                    ' Height is set while the box is expanded so it applies to the expanded size.
                    ' The box is then collapsed, and wp_ShowSearch expands it again when it is
                    ' shown.
                    Me.SearchBox.Width = 350
                    Me.SearchBox.Expanded = True
                    Me.SearchBox.Height = 115
                    Me.SearchBox.Expanded = False

                    '****** Designation *****
                    Me.tsmiDeactivateUsers.Visible = False
                    Me.lblDesignation.Visible = False
                    Me.cboDesignation.Visible = False
                    Me.btnAddempDesignationCombo.Visible = False
                    Me.btnRefreshEmpDesignationCombo.Visible = False

                    '****** Coordinator  *****
                    Me.lblCoordinator.Visible = False
                    Me.cboCoordinator.Visible = False
                    Me.btnRefreshCoordinator.Visible = False
                    Me.chkAssignLeads.Visible = False

                    ' Marathon and Sprint place chkIsActive at y 261; the other editions that move
                    ' it use 241.
                    Me.chkIsActive.Location = New Point(25, 261)

                ' Sprint hides three tabs plus the customer, target, coordinator and designation
                ' controls and the profile buttons. It disables chkIsActive, so active status is
                ' changed only through the menu items, and hides the transfer-data deactivation
                ' item while keeping the plain one.
                Case eEdition.Sprint

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Adhoc").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("EmployeeTeam").Visible = False
                    Me.chkIsActive.Enabled = False
                    Me.lblShowCustomer.Visible = False
                    Me.cboShowCustomer.Visible = False
                    Me.lblMonthlyTarget.Visible = False
                    Me.txtMonthlyTarget.Visible = False
                    Me.tsmiDeactivateUsersTransferData.Visible = False
                    Me.lblCoordinator.Visible = False
                    Me.cboCoordinator.Visible = False
                    Me.btnRefreshCoordinator.Visible = False

                    '****** Designation *****
                    Me.lblDesignation.Visible = False
                    Me.cboDesignation.Visible = False
                    Me.btnAddempDesignationCombo.Visible = False
                    Me.btnRefreshEmpDesignationCombo.Visible = False

                    '****** Profile ****
                    Me.lblJoiningDate.Location = New Point(471, 28)
                    Me.dtpJoiningDate.Location = New Point(573, 25)
                    Me.lblLeavingDate.Location = New Point(471, 57)
                    Me.dtpLeavingDate.Location = New Point(573, 53)
                    Me.btnAddProfile.Visible = False
                    Me.btnProfileRefresh.Visible = False

                    '****** Searching Control *****
                    Me.cboProfile.Width = 301

                    '****** Profile Tab *****
                    Me.chkIsActive.Location = New Point(25, 261)

                ' Sprint2020 matches Sprint except that the profile buttons stay visible and
                ' chkIsActive sits at y 241.
                Case eEdition.Sprint2020

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Adhoc").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("EmployeeTeam").Visible = False
                    Me.chkIsActive.Enabled = False
                    Me.lblShowCustomer.Visible = False
                    Me.cboShowCustomer.Visible = False
                    Me.lblMonthlyTarget.Visible = False
                    Me.txtMonthlyTarget.Visible = False
                    Me.lblCoordinator.Visible = False
                    Me.cboCoordinator.Visible = False
                    Me.btnRefreshCoordinator.Visible = False
                    Me.tsmiDeactivateUsersTransferData.Visible = False

                    '****** Designation *****
                    Me.lblDesignation.Visible = False
                    Me.cboDesignation.Visible = False
                    Me.btnAddempDesignationCombo.Visible = False
                    Me.btnRefreshEmpDesignationCombo.Visible = False

                    '****** Profile ****
                    Me.lblJoiningDate.Location = New Point(471, 28)
                    Me.dtpJoiningDate.Location = New Point(573, 25)
                    Me.lblLeavingDate.Location = New Point(471, 57)
                    Me.dtpLeavingDate.Location = New Point(573, 53)

                    '****** Profile Tab *****
                    Me.chkIsActive.Location = New Point(25, 241)


                ' Enterprise matches Sprint2020 except that the transfer-data deactivation menu
                ' item stays visible.
                Case eEdition.Enterprise
                    Me.chkIsActive.Enabled = False

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Adhoc").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("EmployeeTeam").Visible = False
                    Me.lblShowCustomer.Visible = False
                    Me.cboShowCustomer.Visible = False
                    Me.lblMonthlyTarget.Visible = False
                    Me.txtMonthlyTarget.Visible = False
                    Me.lblCoordinator.Visible = False
                    Me.cboCoordinator.Visible = False
                    Me.btnRefreshCoordinator.Visible = False


                    '****** Designation *****
                    Me.lblDesignation.Visible = False
                    Me.cboDesignation.Visible = False
                    Me.btnAddempDesignationCombo.Visible = False
                    Me.btnRefreshEmpDesignationCombo.Visible = False

                    '****** Profile ****
                    Me.lblJoiningDate.Location = New Point(471, 28)
                    Me.dtpJoiningDate.Location = New Point(573, 25)
                    Me.lblLeavingDate.Location = New Point(471, 57)
                    Me.dtpLeavingDate.Location = New Point(573, 53)

                    '****** Profile Tab *****
                    Me.chkIsActive.Location = New Point(25, 241)


                ' Manufactury applies exactly the same settings as Enterprise.
                Case eEdition.Manufactury
                    Me.chkIsActive.Enabled = False

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("Adhoc").Visible = False
                    Me.utcEmployee.VisibleTabs.Item("EmployeeTeam").Visible = False
                    Me.lblShowCustomer.Visible = False
                    Me.cboShowCustomer.Visible = False
                    Me.lblMonthlyTarget.Visible = False
                    Me.txtMonthlyTarget.Visible = False
                    Me.lblCoordinator.Visible = False
                    Me.cboCoordinator.Visible = False
                    Me.btnRefreshCoordinator.Visible = False

                    '****** Designation *****
                    Me.lblDesignation.Visible = False
                    Me.cboDesignation.Visible = False
                    Me.btnAddempDesignationCombo.Visible = False
                    Me.btnRefreshEmpDesignationCombo.Visible = False

                    '****** Profile ****
                    Me.lblJoiningDate.Location = New Point(471, 28)
                    Me.dtpJoiningDate.Location = New Point(573, 25)
                    Me.lblLeavingDate.Location = New Point(471, 57)
                    Me.dtpLeavingDate.Location = New Point(573, 53)

                    '****** Profile Tab *****
                    Me.chkIsActive.Location = New Point(25, 241)

                ' EnterpriseSprint2025 keeps the fullest form: it only disables chkIsActive and
                ' hides the Notification tab.
                Case eEdition.EnterpriseSprint2025
                    Me.chkIsActive.Enabled = False

                    '****** CrossTabs ******
                    Me.utcEmployee.VisibleTabs.Item("Notification").Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Has no Handles clause, so nothing shown here connects it to an event, and its body is empty.
    ''' </summary>
    Private Sub ugbDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region "Constructor"
    ''' <summary>
    ''' InitializeComponent must run first because it creates TlStrip and the context menus that the
    ''' following lines assign renderers to.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The toolbar and both ad hoc context menus each get their own ClsToolbarRenderer
        ' instance.
        Me.TlStrip.Renderer = New ClsToolbarRenderer

        Me.cmsAdhocTeam.Renderer = New ClsToolbarRenderer
        Me.cmsAdhocEmployee.Renderer = New ClsToolbarRenderer
    End Sub
#End Region

#Region "Btn Search Click"
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            Call wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "wp_ShowSearch"
    ''' <summary>
    ''' Toggles the search panel. When shown, it is expanded and placed 600 pixels left of the
    ''' toolbar's right edge and 10 below its top; for example, a toolbar with right 1000 and top 0
    ''' puts the panel at (400, 10). Focus moves to the search name field, and back to txtName when
    ''' the panel is hidden.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(Me.TlStrip.Right - 600, Me.TlStrip.Top + 10)
                Me.txtSearchName.Focus()
            Else
                SearchBox.Visible = False
                Me.txtName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Moving Panel"
    ''' <summary>
    ''' Records the grab point relative to the panel, but only for the left button, which is the
    ''' only button that drags.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shifts the panel by the cursor's movement from the grab point. For example, grabbing at
    ''' (30,10) and moving to (45,12) moves the panel by (15,2). Because e.Location is relative to
    ''' the panel, which moves too, the grab point stays under the cursor.
    ''' </summary>
    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                With SearchBox
                    .Location += CType(e.Location - CType(ll_mloc, Size), Size)
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Distributor Active"
    ''' <summary>
    ''' Opens the activation dialog modally through the shared ObjectForm.objfrmActivateEmployee
    ''' reference. wp_Fill then runs after the dialog closes, whatever the user did in it.
    ''' </summary>
    Private Sub wp_Active()
        Me.Cursor = Cursors.WaitCursor
        Try
            ObjectForm.objfrmActivateEmployee = New frmActivateEmployee()
            ObjectForm.objfrmActivateEmployee.ShowDialog()
            wp_Fill()
        Catch ex As Exception
            Dim finalStackTrace As String, StackLine As String
            ' Errors here are logged as well as shown: the log receives the exception stack trace
            ' joined with clsDataStore.Access.stkTrace.
            finalStackTrace = ex.StackTrace + clsDataStore.Access.stkTrace
            ' StackLine receives the character position of the last ".vb:" in the stack trace as
            ' text, for example "-1" when none is found, not a line of code.
            StackLine = ex.StackTrace.LastIndexOf(".vb:")
            clsDataStore.Access.LogErrors(ex.Message, StackLine, finalStackTrace)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "wp_Deactivate"
    ''' <summary>
    ''' Deactivates the selected employee after two count queries are checked. Only a True result
    ''' from CanDeleteStatements leads to the confirmation prompt; otherwise a message lists the
    ''' reasons the user cannot be deactivated.
    ''' </summary>
    Private Sub wp_Deactivate()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Sql As String
        Dim li_Ans As Long
        Dim ac_Message As String
        Dim lc_Employee As Collection
        Dim ln_Edition As Long
        Dim lsMessage As String
        Try
            lc_Employee = New Collection
            ' An employee ID of 0 means no employee is selected. The error provider marks the
            ' grid, and GoTo ExitHere skips the grid refresh and clear, only restoring the cursor.
            If wl_EmpID = 0 Then
                MsgBox("Please Select the Employee to Deactivate", MsgBoxStyle.Information, "QuotationTracker")
                errProvider.SetError(Me.grdEmployee, "Please Select the Employee to Deactivate")
                GoTo ExitHere
            Else
                ' The first query counts this employee's enquiries with enqStatus_syscID 0, and
                ' the second counts the employee's AdhocEmployee rows. Both go to
                ' CanDeleteStatements together.
                lc_Employee.Add("SELECT COUNT(1) AS AssignCount FROM Enquiry WHERE empID=" & wl_EmpID & " AND enqStatus_syscID=0")
                lc_Employee.Add("SELECT COUNT(1) FROM AdhocEmployee WHERE empID=" & wl_EmpID)
            End If

            If clsDataStore.Access.CanDeleteStatements(lc_Employee) = True Then
                ac_Message = "Do you wish to Deactivate " & txtName.Text & " ?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Once " & txtName.Text & " is deactivated, " & txtName.Text & " will no longer be able to login in to QuotationTracker." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Click Ok, to Deactivate or Cancel to Ignore."

                ' MessageBox.Show returns a DialogResult, which is stored as a number and compared
                ' with DialogResult.OK.
                li_Ans = MessageBox.Show(ac_Message, "Deactivate Employee: " & txtName.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If li_Ans = DialogResult.OK Then
                    ' ClsValueParser.BooleanValue supplies the false value in the form the SQL
                    ' text needs. The checkbox is then cleared to match the stored state.
                    ls_Sql = "UPDATE Employee SET empIsActive= " & ClsValueParser.BooleanValue(False) & " WHERE empID=" & wl_EmpID
                    clsDataStore.Access.UpdateStatement(ls_Sql)
                    Me.chkIsActive.Checked = False
                    MsgBox("Selected Employee Deactivated", MsgBoxStyle.Information, "QuotationTracker")
                End If
            Else
                lsMessage = ""
                ln_Edition = lg_Edition
                ' Both queries run for every edition, but only EnterpriseSprint2025 lists ad hoc
                ' membership as a reason in the refusal message.
                If ln_Edition = eEdition.EnterpriseSprint2025 Then
                    lsMessage = "Cannot deactivate user " & txtName.Text & "." & vbCrLf & "Due to any of the following reasons." & vbCrLf &
                        "- The user has open leads." & vbCrLf &
                        "- This user is still an Adhoc member." & vbCrLf &
                        "Kindly fix the above issues and try again." & vbCrLf &
                        "For more details contact your system admin or Galbetia."
                Else
                    lsMessage = "Cannot deactivate user " & txtName.Text & "." & vbCrLf & "Due to any of the following reasons." & vbCrLf &
                        "- The user has open leads." & vbCrLf &
                        "Kindly fix the above issues and try again." & vbCrLf &
                        "For more details contact your system admin or Galbetia."
                End If
                MsgBox(lsMessage, MsgBoxStyle.Exclamation, "QuotationTracker")
            End If

            ' Reached after a confirmed deactivation, a cancel or a refusal: the grid is reloaded
            ' and the form cleared. It is skipped when no employee is selected or an exception is
            ' caught.
            Call wp_fillgrdEmployee()
            Call wp_Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
' Reached both by the GoTo and by normal flow, so the wait cursor is always cleared.
ExitHere:
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Distributor Active"
    ''' <summary>
    ''' Trial licenses get a message instead of the activation dialog. wp_Active sets and resets the
    ''' cursor itself, so the cursor ends as the arrow either way.
    ''' </summary>
    Private Sub tsmiActivateUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiActivateUsers.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = eLicenseType.Trial Then
                MsgBox("This options is not available in Trail.", MsgBoxStyle.Critical, "QuotationTracker")
            Else
                wp_Active()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Deactivate for License Type "
    ''' <summary>
    ''' The same trial check as activation, guarding wp_Deactivate. This menu item is also hidden
    ''' for Marathon in wp_SetControlEdition.
    ''' </summary>
    Private Sub tsmiDeactivateUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeactivateUsers.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType = eLicenseType.Trial Then
                MsgBox("This options is not available in Trail.", MsgBoxStyle.Critical, "QuotationTracker")
            Else
                wp_Deactivate()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Wired to grdEmployee cell content clicks, but its body is empty, so those clicks have no
    ''' effect here.
    ''' </summary>
    Private Sub grdEmployee_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployee.CellContentClick
    End Sub

End Class
