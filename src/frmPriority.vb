''' <summary>
''' Shows one enquiry's current priority and lets the user replace it with one of the active
''' priority values. On load it checks the profile's view right for the lead-priority module, fills
''' the combo box from usrChild rows under the priority parent, and then looks up the enquiry's
''' current priority name. EnquiryID must be set before the form loads, because the retrieve and
''' save queries are built from it. Saving writes the chosen id to the Enquiry row, keeps its
''' display text in PriorityName and closes the form.
''' </summary>
Public Class frmPriority
    Implements ITransaction
    ''' <summary>
    ''' Enquiry whose priority is read and updated; it is concatenated into both the SELECT and the
    ''' UPDATE.
    ''' </summary>
    Private wl_EnqID As Long
    ''' <summary>
    ''' Holds the current priority name after wp_Retrieve, and the newly chosen name after a
    ''' successful wp_Save.
    ''' </summary>
    Private ls_PriorityName As String

    Property EnquiryID() As Long
        Get
            Return wl_EnqID
        End Get
        Set(ByVal value As Long)
            wl_EnqID = value
        End Set
    End Property

    Property PriorityName() As String
        Get
            Return ls_PriorityName
        End Get
        Set(ByVal value As String)
            ls_PriorityName = value
        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Binds active priority values to the combo box, with usrcID as the value and usrcName as the
    ''' displayed text.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim dt As New DataTable
        Dim ls_Sql As String
        Try

            ls_Sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & eUsrParent.Priority & "" & _
                       " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_Sql, dt)
            cboPriority.DataSource = dt
            cboPriority.DisplayMember = "usrcName"
            cboPriority.ValueMember = "usrcID"
            ' Binding selects the first row automatically; setting the index to -1 leaves nothing
            ' chosen, so SelectedValue is Nothing until the user picks one, and wp_Save then
            ' reports the missing choice.
            If cboPriority.Items.Count > 0 Then
                cboPriority.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the enquiry's current priority name in txtcurPriority.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Sql As String
            ' The LEFT JOIN still returns the enquiry when it has no priority, giving a DBNull
            ' usrcName; in that case the text box and ls_PriorityName keep their earlier values.
            ls_Sql = " SELECT usrcName FROM Enquiry enq LEFT JOIN usrChild usr " & _
                     " ON enq.enqPriority_usrcID = usr.usrcID WHERE enq.enqID = " & wl_EnqID & ""

            If Not IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)) Then
                ls_PriorityName = CStr(clsDataStore.Access.GetSingleValue(ls_Sql))
                txtcurPriority.Text = ls_PriorityName
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmPriority_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmPriority_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim l_Flg As Long
        Try
            If e.KeyValue = Keys.Escape Then
                ' MsgBox returns a MsgBoxResult, which is held in l_Flg and compared with Yes.
                l_Flg = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If l_Flg = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If

            ' KeyData holds the key plus its modifiers, so Keys.S Or Keys.Control matches only
            ' Ctrl+S, not Ctrl+Shift+S, and the save runs only while btnSave is enabled and
            ' visible.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.S Or Keys.Control
                        If btnSave.Enabled And btnSave.Visible Then
                            Call wp_Save()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Rights are checked first, then the list is filled, then the current value is retrieved.
    ''' </summary>
    Private Sub frmPriority_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckViewRightsOnLoad()
            wp_Fill()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_CheckViewRightsOnLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lb_Val As Boolean
            Dim ls_Sql As String
            ' Reads the current profile's prCanView flag for the lead-priority module, which
            ' decides whether btnAddPriority is enabled.
            ls_Sql = "SELECT prCanView FROM ProfileRights WHERE modID = " & eModule.LeadPriority & " AND profID = " & gl_ProfileID
            ' If the lookup or the CBool conversion throws, the empty Catch leaves the button as
            ' the designer set it and shows no message.
            lb_Val = CBool(clsDataStore.Access.GetSingleValue(ls_Sql))
            If lb_Val Then
                btnAddPriority.Enabled = True
            Else
                btnAddPriority.Enabled = False
            End If
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the Close button and by the confirmed Escape key.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Save()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_PriorityID As Long
            Dim ls_Sql As String
            ' With no selection, the error provider marks the combo box and Exit Try skips the
            ' update, so the form stays open.
            If IsNothing(cboPriority.SelectedValue) Then
                errPriority.SetError(cboPriority, "Please select the Lead Priority.")
                Exit Try
            End If

            ' For example, choosing a row whose usrcID is 7 produces SET enqPriority_usrcID=7 for
            ' the current enquiry.
            ll_PriorityID = CLng(cboPriority.SelectedValue)
            ls_Sql = "UPDATE Enquiry SET enqPriority_usrcID=" & ll_PriorityID & " WHERE Enqid =" & wl_EnqID & ""
            clsDataStore.Access.UpdateStatement(ls_Sql)
            ' GetItemText returns the DisplayMember (usrcName) of the chosen row.
            ls_PriorityName = cboPriority.GetItemText(cboPriority.SelectedItem)
            ' Clears any earlier "Please select" marker once the update has succeeded.
            errPriority.SetError(cboPriority, "")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddPriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPriority.Click
        Try
            ' This form is closed before the parameter form is shown.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                ' ObjFrmParameter is created as an MDI child of ow_Main only when it does not yet
                ' exist; otherwise the existing form is focused. Both paths preselect the priority
                ' parent type and put the cursor in the name box.
                If IsNothing(ObjFrmParameter) Then
                    ObjFrmParameter = New frmParameter
                    ObjFrmParameter.MdiParent = ow_Main
                    ObjFrmParameter.Show()

                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Priority
                    ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjFrmParameter.Focus()
                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.Priority
                    ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same query as wp_Fill, so values added since the form loaded appear, and the
    ''' selection is cleared again.
    ''' </summary>
    Private Sub btnRefreshPriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshPriority.Click
        Dim dt As New DataTable
        Dim ls_Sql As String
        Try
            ls_Sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & eUsrParent.Priority & "" & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_Sql, dt)
            cboPriority.DataSource = dt
            cboPriority.DisplayMember = "usrcName"
            cboPriority.ValueMember = "usrcID"
            If cboPriority.Items.Count > 0 Then
                cboPriority.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_Sql = Nothing
            dt = Nothing
        End Try
    End Sub

End Class
