''' <summary>
''' A modal picker that lets the user choose one active, lead-assigned employee, or an "all" entry,
''' and hands the choice back through properties. The caller sets pEmpID before showing the form;
''' Load fills the combo and preselects that employee. OK, or Ctrl+O, validates that something is
''' selected and then copies the choice into pEmpID and pEmpName. It also sets pIsOkAction, so the
''' caller can tell a confirmed choice from a plain close. The value -1 in pEmpID stands for the
''' "all" row, which has value 0 in the combo.
''' </summary>
Public Class frmSetTitleOrganization_Others
    Private wl_empID As Long
    Private ws_empName As String
    ''' <summary>
    ''' Stays False unless wp_OK completes, so closing by Escape or the Close button reports no
    ''' selection.
    ''' </summary>
    Private wb_IsOkAction As Boolean = False

#Region "Property"
    ''' <summary>
    ''' Input and output: -1 means "all employees". Any other value is matched against the empid
    ''' values bound to the combo.
    ''' </summary>
    Public Property pEmpID() As Long
        Get
            Return wl_empID
        End Get
        Set(ByVal value As Long)
            wl_empID = value
        End Set
    End Property

    Public Property pEmpName() As String
        Get
            Return ws_empName
        End Get
        Set(ByVal value As String)
            ws_empName = value
        End Set
    End Property

    Public Property pIsOkAction() As Boolean
        Get
            Return wb_IsOkAction
        End Get
        Set(ByVal value As Boolean)
            wb_IsOkAction = value
        End Set
    End Property
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+O runs the same validate-then-accept path
    ''' as the OK button, but only while that button is enabled and visible.
    ''' </summary>
    Private Sub frmSetTitleOrganization_Others_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.KeyValue = Keys.Escape Then
                Dim intResult As Long
                intResult = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If intResult = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If

            If e.Control Then
                Select Case e.KeyData
                    ' KeyData holds the key combined with its modifiers, so this case matches only
                    ' Ctrl+O with no Shift or Alt.
                    Case System.Windows.Forms.Keys.O Or System.Windows.Forms.Keys.Control
                        If btnOk.Enabled And btnOk.Visible Then
                            If wf_IsValid() Then
                                Call wp_OK()
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmSetTitleOrganization_Others_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            Call wp_Fill_Employee()

            ' Maps the caller's -1 "all" marker onto the combo's 0 row. For example, pEmpID = -1
            ' selects " - ALL - ", and pEmpID = 12 selects the employee whose empid is 12.
            If pEmpID = -1 Then
                cboEmployee.SelectedValue = 0
            Else
                cboEmployee.SelectedValue = pEmpID
            End If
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
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Custom Function"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Replaces the toolstrip's default drawing with the custom renderer; this must run after
        ' InitializeComponent has created TlStrip.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub wp_Fill_Employee()

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim dtEmployee As New DataTable
            Dim ssql As String
            ' Lists only employees flagged both active and assignable to leads. The flag literals
            ' come from ClsValueParser, which renders True in the form the database expects.
            ssql = "SELECT empid, empName " _
                   & "FROM Employee " _
                   & " WHERE empIsActive=" & ClsValueParser.BooleanValue(True) _
                   & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""
            ssql = ssql & " UNION "
            ' Adds the synthetic "all" row with value 0. It reads from Employee, so UNION
            ' collapses its repeats to one row, and the row is absent if Employee has no rows.
            ssql = ssql & " SELECT 0 as empID, ' - ALL - ' AS empName FROM Employee "
            ssql = ssql & " order by empName "

            dtEmployee = clsDataStore.Access.FillStatement(ssql)
            cboEmployee.DataSource = dtEmployee
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"

            ' Clears whatever item binding selected, so nothing is selected until Load sets
            ' SelectedValue.
            cboEmployee.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Validation"
    Private Function wf_IsValid() As Boolean
        'Check each input form if it contains a valid data
        'Return - False if there is an invalid data
        Me.Cursor = Cursors.WaitCursor
        Try

            'Employee 
            If cboEmployee.SelectedIndex = -1 Then
                errSetOrganization.SetError(cboEmployee, "Please select Employee from the list")
                cboEmployee.Focus()
                wf_IsValid = False
                Exit Function
            Else
                errSetOrganization.SetError(cboEmployee, "")
            End If

            'All Valid return True
            wf_IsValid = True
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
#End Region

#Region "Action"
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If wf_IsValid() Then
                wp_OK()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_OK()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' For the "all" row this stores 0 and pEmpName becomes " - ALL - ". The next line
            ' turns the 0 into -1 for the caller.
            pEmpID = cboEmployee.SelectedValue
            pEmpName = cboEmployee.Text

            If pEmpID = 0 Then pEmpID = -1
            ' Set just before closing, so a caller that reads it after the dialog returns sees
            ' True only after a successful OK.
            pIsOkAction = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
