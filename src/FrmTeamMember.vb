''' <summary>
''' Lets the user choose an active employee as a team member and writes that choice into a DataTable
''' supplied by the caller, either as a new row or by changing an existing row. The caller sets
''' odt_TeamMembers, OwnerID and StaticID before the form loads. On load, wp_Fill lists every active
''' employee except the owner, and a StaticID above 0 makes wp_Retrieve preselect that member's
''' employee. OK, from the button or Ctrl+O, runs wp_Ok, which calls wp_Add when StaticID is 0 and
''' wp_Edit otherwise. Both reject an employee already held by a row not flagged IsDeleted, and both
''' mark the row IsDirty and close the form.
''' </summary>
Public Class FrmTeamMember
    Implements ITransaction

    ''' <summary>
    ''' Holds the caller's table itself, so rows added or changed here are seen by the caller.
    ''' wp_Retrieve and wp_Edit look rows up with Rows.Find, which needs a primary key on this
    ''' table.
    ''' </summary>
    Private odt_Team As DataTable
    ''' <summary>
    ''' Key of the member row being edited. A value of 0 selects add mode in wp_Ok, and only a value
    ''' above 0 makes the load retrieve a row.
    ''' </summary>
    Private wl_TMemberID As Long
    ''' <summary>
    ''' Employee left out of the list by wp_Fill. For example, OwnerID 5 adds "AND empID &lt;&gt; 5"
    ''' to the query.
    ''' </summary>
    Private wl_OwnerID As Long


    Public Property StaticID() As Long
        Set(ByVal value As Long)
            wl_TMemberID = value
        End Set
        Get
            Return wl_TMemberID
        End Get
    End Property

    Public Property odt_TeamMembers() As DataTable
        Set(ByVal value As DataTable)
            odt_Team = value
        End Set
        Get
            Return odt_Team
        End Get
    End Property

    Public Property OwnerID() As Long
        Set(ByVal value As Long)
            wl_OwnerID = value
        End Set
        Get
            Return wl_OwnerID
        End Get
    End Property

    ''' <summary>
    ''' Returns the default False because the body sets no value. The checks are made in wp_Ok,
    ''' wp_Add and wp_Edit instead.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Team As DataRow = odt_Team.NewRow
        Try
            Dim ll_EmpId As Long = cboTeamMember.SelectedValue
            Dim lb_Found As Boolean

            ' Deleted rows are ignored, so an employee removed earlier can be added again. For
            ' example, if a row for empID 7 has IsDeleted True, choosing 7 passes and a second row
            ' for 7 is added.
            For Each odr_Team In odt_Team.Rows
                lb_Found = odr_Team("IsDeleted") = False And _
                           odr_Team("empID") = ll_EmpId


                If lb_Found = True Then
                    errProvider.SetError(cboTeamMember, "The employee already exists")
                    Exit Sub
                Else
                    ' Clears any earlier error as each row passes, so no error is shown once the
                    ' scan ends without a match.
                    errProvider.SetError(cboTeamMember, "")
                End If
            Next

            odr_Team = odt_Team.NewRow
            odr_Team("empID") = ll_EmpId
            odr_Team("empName") = cboTeamMember.Text
            ' Only the ID, name and IsDirty are set, and the other columns keep the defaults that
            ' NewRow gives them.
            odr_Team("IsDirty") = True

            odt_Team.Rows.Add(odr_Team)
            ' The form closes only after a successful add, so it stays open when the duplicate
            ' check fails and the user can choose again.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            odr_Team = Nothing
        End Try

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            ' Find returns Nothing when no row has this key. The Rows(IndexOf) access below then
            ' throws, and the Catch shows the message.
            Dim odr_Team As DataRow = odt_Team.Rows.Find(wl_TMemberID)
            Dim ll_EmpId As Long = cboTeamMember.SelectedValue
            For Each odr_Check As DataRow In odt_Team.Rows
                ' The row being edited is skipped, so keeping the same employee is allowed.
                ' Editing the row for empID 7 back to 7 passes, while choosing an empID held by
                ' another row that is not deleted fails.
                If Not odr_Check Is odr_Team AndAlso odr_Check("IsDeleted") = False AndAlso _
                   odr_Check("empID") = ll_EmpId Then
                    errProvider.SetError(cboTeamMember, "The employee already exists")
                    Exit Sub
                End If
            Next
            errProvider.SetError(cboTeamMember, "")
            Dim ll_RowIndex As Long = odt_Team.Rows.IndexOf(odr_Team)
            odt_Team.Rows(ll_RowIndex).Item("empID") = cboTeamMember.SelectedValue
            odt_Team.Rows(ll_RowIndex).Item("empName") = cboTeamMember.Text
            odt_Team.Rows(ll_RowIndex).Item("IsDirty") = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Try
            Dim ls_sql As String

            ' Lists only active employees other than the owner, sorted by name. The form of the
            ' True literal comes from ClsValueParser.BooleanValue.
            ls_sql = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & _
                     " AND empID <> " & OwnerID & _
                     " ORDER BY empName"

            cboTeamMember.DataSource = clsDataStore.Access.FillStatement(ls_sql)

            cboTeamMember.DisplayMember = "empName"
            cboTeamMember.ValueMember = "empID"

            ' Clearing the selection after binding leaves SelectedValue as Nothing until the user
            ' picks, and wp_Ok reports that as a missing choice.
            If cboTeamMember.Items.Count > 0 Then cboTeamMember.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub


    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim odr_Team As DataRow = odt_Team.Rows.Find(wl_TMemberID)
            ' Selects the stored employee through ValueMember. If Find returns Nothing, the
            ' indexer throws and the Catch reports it.
            cboTeamMember.SelectedValue = odr_Team("empID")
            odr_Team = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub FrmTeamMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Dim ll_Value As Long

            If CInt(e.KeyValue) = Keys.Escape Then

                ll_Value = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                     "QuotationTracker")

                If ll_Value = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O
                        ' Ctrl+O acts like the OK button, but only while that button is enabled
                        ' and visible.
                        If btnOk.Enabled And btnOk.Visible = True Then wp_Ok()
                End Select
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Private Sub FrmTeamMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            wp_Fill()

            If wl_TMemberID > 0 Then wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow

        End Try


    End Sub

    Private Sub FrmTeamMember_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Private Sub cboTeamMember_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamMember.SelectedIndexChanged
        Try
            ' Any change of selection removes the previous error, because that error referred to
            ' the old choice.
            errProvider.SetError(cboTeamMember, "")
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

    Private Sub wp_Ok()

        Try
            ' A SelectedValue of Nothing means no employee was picked, as after wp_Fill clears the
            ' selection.
            If Not IsNothing(cboTeamMember.SelectedValue) = True Then
                ' StaticID 0 means a new member. Any other value, including a negative one, goes
                ' to wp_Edit, although the load retrieves a row only for values above 0.
                If wl_TMemberID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            Else
                errProvider.SetError(cboTeamMember, "Please select the Employee Name")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


    End Sub

    Private Sub btnAddEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try

            If MessageBox.Show("This will close the current form?", _
                "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                ' The form closes before the employee form opens, so the choice made here is not
                ' written. One frmEmployee instance is kept in ObjectForm and is focused rather
                ' than opened twice.
                Me.Close()

                If IsNothing(ObjectForm.ObjFrmEmployee) = True Then
                    ObjectForm.ObjFrmEmployee = New frmEmployee
                    ObjectForm.ObjFrmEmployee.MdiParent = ow_Main
                    ObjectForm.ObjFrmEmployee.Show()
                Else
                    ObjectForm.ObjFrmEmployee.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnRefreshEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Refilling lists any employees added meanwhile but also clears the selection, so in
            ' edit mode the retrieved employee must be picked again.
            wp_Fill()
            cboTeamMember.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Public Sub New()
        InitializeComponent()
        ' The renderer is set after InitializeComponent because TlStrip exists only from that
        ' point.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Uses the same wp_Ok as the Ctrl+O shortcut, so both paths run the same checks.
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub


End Class
