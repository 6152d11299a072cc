' Shows a dialog where the user picks an active employee from a combo box, then adds or updates a
' row in a DataTable that the caller supplies. Before showing the form, the caller sets
' odt_EmployeeName to that table and StaticID to zero (add) or to a row key (edit). On load the
' combo is filled from the Employee table, and in edit mode the existing row's employee is
' preselected. OK, from the button or Ctrl+O, goes through wp_Ok to wp_Add or wp_Edit. Both reject
' an employee already present in a row not flagged IsDeleted, and close the form on success.
' Changes go only into the shared DataTable, not to the database.
Imports System.Windows.Forms.MessageBox
Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.MessageBoxIcon
Imports System.Windows.Forms.DialogResult
Public Class frmAdhocEmployee
    Implements ITransaction
    ''' <summary>
    ''' Caller-owned table; the code reads columns empID, empName and IsDeleted, and Rows.Find needs
    ''' it to have a primary key.
    ''' </summary>
    Private odt_Employee As DataTable
    ''' <summary>
    ''' Zero selects add mode; any other value is the primary key of the row to edit.
    ''' </summary>
    Private wl_AdhocEmployeeID As Long

    Public Property StaticID() As Long
        Get
            Return wl_AdhocEmployeeID
        End Get
        Set(ByVal Value As Long)
            wl_AdhocEmployeeID = Value
        End Set
    End Property
    Public Property odt_EmployeeName() As System.Data.DataTable
        Get
            Return odt_Employee
        End Get
        Set(ByVal value As System.Data.DataTable)
            odt_Employee = value
        End Set

    End Property
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Return Nothing
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_AdhocEmployee As DataRow = odt_Employee.NewRow
        Try
            ' wp_Ok has already checked that SelectedValue is not Nothing before this runs.
            Dim wl_EmployeeID As Long = cboTeam.SelectedValue
            For Each odr_AdhocEmployee In odt_Employee.Rows

                ' Rows flagged IsDeleted are skipped, so a soft-deleted employee can be added
                ' again; the first live match sets the error and leaves the form open.
                If odr_AdhocEmployee("IsDeleted") = False And odr_AdhocEmployee.Item("empID") = wl_EmployeeID Then
                    errProvider.SetError(cboTeam, "The employee already exists")
                    Exit Sub
                Else
                    errProvider.SetError(cboTeam, "")

                End If

            Next

            ' Only empID and empName are filled; other columns keep their defaults.
            odr_AdhocEmployee = odt_Employee.NewRow

            odr_AdhocEmployee("empID") = wl_EmployeeID
            odr_AdhocEmployee("empName") = cboTeam.Text
            odt_Employee.Rows.Add(odr_AdhocEmployee)
            ' Closing hands control back to the caller, which sees the new row in its own table.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        Finally
            odr_AdhocEmployee = Nothing

        End Try
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim odr_AdhocEmployee As DataRow
        Dim wlindexRowPosition As Long
        Try

            ' Finds the row by primary key value wl_AdhocEmployeeID; if no row matches, Nothing is
            ' returned and the later IndexOf and Rows access raise, which the Catch reports.
            odr_AdhocEmployee = odt_Employee.Rows.Find(wl_AdhocEmployeeID)
            Dim wl_EmployeeID As Long = cboTeam.SelectedValue
            For Each odr_Other As DataRow In odt_Employee.Rows
                ' The row being edited is excluded, so keeping the same employee passes; e.g.
                ' editing the row for empID 5 with 5 still selected raises no error, but choosing
                ' another live row's empID does.
                If odr_Other IsNot odr_AdhocEmployee AndAlso odr_Other.Item("empID") = wl_EmployeeID AndAlso odr_Other("IsDeleted") = False Then
                    errProvider.SetError(cboTeam, "The employee already exists")
                    Exit Sub
                End If
            Next
            errProvider.SetError(cboTeam, "")
            ' The row is located by index and both columns are written in place, so the row keeps
            ' its key and position.
            wlindexRowPosition = odt_Employee.Rows.IndexOf(odr_AdhocEmployee)
            odt_Employee.Rows(wlindexRowPosition).Item("empID") = cboTeam.SelectedValue
            odt_Employee.Rows(wlindexRowPosition).Item("empName") = cboTeam.Text

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim lsql As String
        Try
            ' Lists active employees by name; the value from ClsValueParser.BooleanValue(True) is
            ' concatenated into the SQL text.
            lsql = " SELECT empID, empName " _
                & " FROM Employee " _
                & " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) _
                & " ORDER BY empName asc"
            ' The data source is bound first; DisplayMember and ValueMember then choose the shown
            ' text and the value returned by SelectedValue.
            cboTeam.DataSource = clsDataStore.Access.FillStatement(lsql)
            cboTeam.DisplayMember = "empName"
            cboTeam.ValueMember = "empID"
            If cboTeam.Items.Count > 0 Then
                ' Setting index 0 and then -1 leaves nothing selected, so OK reports an error
                ' until the user picks a name.
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_AdhocEmployee As DataRow
        Try

            odr_AdhocEmployee = odt_Employee.Rows.Find(wl_AdhocEmployeeID)

            ' Selects the combo item whose empID matches; this needs wp_Fill to have bound the
            ' list first, which the Load handler ensures.
            cboTeam.SelectedValue = odr_AdhocEmployee.Item("empID")

            odr_AdhocEmployee = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

    Private Sub frmAdhocEmployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim wlMessage As Long
        Dim wkey As Keys
        Try
            ' 27 is the Escape key code, and 6 is the Yes result of MsgBox.
            If e.KeyValue = 27 Then
                wlMessage = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gc_ProductName)
                If wlMessage = 6 Then
                    wp_Close()

                End If
            End If
            If e.Control = True Then
                wkey = e.KeyData
                ' KeyData includes every modifier, so only Ctrl+O exactly matches; Ctrl+Shift+O
                ' does not.
                If wkey = (Keys.Control Or Keys.O) Then
                    If btnOk.Enabled And btnOk.Visible Then
                        wp_Ok()
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)

        End Try
    End Sub

    Private Sub frmAdhocEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            ' With these buttons hidden, their Click handlers cannot be reached from this form's
            ' UI.
            btnAddEmployee.Visible = False
            btnEmployeeRefresh.Visible = False
            wp_Fill()
            ' Fill must come before Retrieve so that the item being selected is already in the
            ' list.
            If wl_AdhocEmployeeID > 0 Then
                wp_Retrieve()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)

        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            ' After confirmation this form closes, and the shared ObjFrmEmployee is created under
            ' ow_Main, or focused if it already exists.
            If MessageBox.Show("This will close the current form?", "About to Close", OKCancel, Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjFrmEmployee) Then
                    ObjFrmEmployee = New frmEmployee
                    ObjFrmEmployee.MdiParent = ow_Main
                    ObjFrmEmployee.Show()
                Else
                    ObjFrmEmployee.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the wp_Fill query and binding; keep the two in step.
    ''' </summary>
    Private Sub btnEmployeeRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployeeRefresh.Click
        Dim lsql As String
        Try
            lsql = " SELECT empID, empName " _
                & " FROM Employee " _
                & " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) _
                & " ORDER BY empName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(lsql)
            cboTeam.DisplayMember = "empName"
            cboTeam.ValueMember = "empID"
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub
    Private Sub wp_Ok()
        Try
            If Not IsNothing(cboTeam.SelectedValue) Then
                ' The mode comes only from StaticID: zero adds a row and anything else edits one.
                If wl_AdhocEmployeeID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            Else
                errProvider.SetError(cboTeam, "Please select an Employee Name")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad()
        Dim lsql As String
        Dim lbolStatus As Boolean
        Try
            ' Reads prCanView for module ID 2 and the current gl_ProfileID; the result controls
            ' whether the add-employee button is enabled.
            lsql = "SELECT prCanView FROM ProfileRights WHERE modID = " & 2 & " AND profID = " & gl_ProfileID
            lbolStatus = clsDataStore.Access.GetSingleValue(lsql)
            If lbolStatus = True Then
                btnAddEmployee.Enabled = True
            Else
                btnAddEmployee.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        Try
            ' The form and its toolbar take the shared gc_BackColor.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The renderer is set after InitializeComponent, because TlStrip exists only from that
        ' point.
        TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProductName)
        End Try
    End Sub

End Class
