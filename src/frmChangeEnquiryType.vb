' A Windows form that reassigns the type of one enquiry record. On load it checks the current
' profile's view right on the Enquiry module to enable the add-type button, fills the type combo
' with active child entries of the EnquiryType parent, and shows the enquiry's current type name.
' EnquiryID must be set before the form loads, because both the retrieve query and the save update
' are built from it. Saving writes the chosen ID to the Enquiry row, keeps the chosen text in
' TypeName and closes the form. Esc and Ctrl+S give keyboard routes to close and to save.
Imports System.Data.SqlClient

Public Class frmChangeEnquiryType
    Implements ITransaction

    ''' <summary>
    ''' Key of the enquiry being changed, set through EnquiryID. If it is left at its default of 0,
    ''' both the retrieve query and the save update target enqID 0.
    ''' </summary>
    Private ll_EnqId As Long
    Private lb_EditFlag As Boolean
    ''' <summary>
    ''' Holds the type name read by wp_Retrieve and is replaced with the combo text after a
    ''' successful save, so TypeName reflects the new type once the form closes.
    ''' </summary>
    Private ls_TypeName As String

    Public Property EnquiryID() As Long
        Get
            EnquiryID = ll_EnqId
        End Get
        Set(ByVal value As Long)
            ll_EnqId = value
        End Set
    End Property

    Public Property TypeName() As String
        Get
            TypeName = ls_TypeName
        End Get
        Set(ByVal value As String)
            ls_TypeName = value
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
    ''' Loads the usrChild rows under the EnquiryType parent whose active flag equals the value
    ''' ClsValueParser.BooleanValue gives for True. The combo then shows usrcName and returns usrcID
    ''' as its value.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Dim ldta_EnquiryType As New DataTable
        Dim ls_Sql As String

        Try
            'select all enquiry types 
            ls_Sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & modLogin.eUsrParent.EnquiryType & ""
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_Sql, ldta_EnquiryType)

            cboEnquiryType.DataSource = ldta_EnquiryType
            cboEnquiryType.DisplayMember = "usrcName"
            cboEnquiryType.ValueMember = "usrcID"

            ' Clearing the selection makes the user pick a type explicitly. With SelectedIndex at
            ' -1, SelectedValue is Nothing, and wp_Save depends on that to show its error.
            If cboEnquiryType.Items.Count > 0 Then
                cboEnquiryType.SelectedValue = 0
                cboEnquiryType.SelectedIndex = -1
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Enables btnAddEnquiryType only when prCanView for the Enquiry module and gl_ProfileID reads
    ''' as True. Because the catch swallows the error, the cursor reset after the Try still runs.
    ''' </summary>
    Private Sub wp_CheckViewRightsOnLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            Dim lb_AllowRights As Boolean

            ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & eModules.Enquiry & " AND profID = " & gl_ProfileID

            ' The value is read as a Boolean. If the query throws, the catch below disables
            ' the button.
            lb_AllowRights = clsDataStore.Access.GetSingleValue(ls_SQL)

            If lb_AllowRights = True Then
                btnAddEnquiryType.Enabled = True
            Else
                btnAddEnquiryType.Enabled = False
            End If

        Catch exp As Exception
            btnAddEnquiryType.Enabled = False
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim ls_Sql As String

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The LEFT JOIN keeps the row when the enquiry's type has no matching usrChild entry,
            ' and in that case usrcName comes back as DBNull. The IsDBNull test then leaves
            ' txtCurType unchanged. The query runs twice: once for the test and once for the
            ' value.
            ls_Sql = " SELECT usrcName FROM Enquiry enq LEFT JOIN usrChild usr " & _
                    " ON enq.enqType_usrcID = usr.usrcID WHERE enq.enqID = " & ll_EnqId

            If Not IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)) Then

                ls_TypeName = clsDataStore.Access.GetSingleValue(ls_Sql)

                'set value in Controls
                txtCurType.Text = ls_TypeName

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmChangeEnquiryType_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            Me.Close()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Private Sub frmChangeEnquiryType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            Dim KeyValue As Long
            If e.KeyValue = 27 Then 'Esc

                KeyValue = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If KeyValue = vbYes Then
                    wp_Close()
                End If

            End If

            ' KeyData must equal exactly Ctrl+S, so Ctrl+Shift+S does not match. Save runs only
            ' when the Save button is both enabled and visible, which mirrors what a click would
            ' allow.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.S + Keys.Control

                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            Call wp_Save()
                        End If

                End Select
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Runs the rights check, the list fill and the current-type lookup in that order. Each of
    ''' these reports its own errors, so a failure in one does not stop the others.
    ''' </summary>
    Private Sub frmChangeEnquiryType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            wp_CheckViewRightsOnLoad()

            wp_Fill()

            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmChangeEnquiryType_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared reference to this form when it closes.
            ObjFrmChangeEnquiryType = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnAddEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEnquiryType.Click
        'add the enquiry type by opening the parameter form

        Try
            ' On OK this form closes first. Then the parameter form is either created as an MDI
            ' child of ow_Main or, if the shared instance already exists, reused and focused. In
            ' both cases its type combo is preset to EnquiryType and focus goes to the name box.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjFrmParameter) Then 'the object does not exist yet,create it
                    ObjFrmParameter = New frmParameter
                    'open the form 
                    ObjFrmParameter.MdiParent = ow_Main
                    ObjFrmParameter.Show()

                    ObjFrmParameter.cboParaType.SelectedValue = modLogin.eUsrParent.EnquiryType
                    ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjFrmParameter.Focus()
                    ObjFrmParameter.cboParaType.SelectedValue = modLogin.eUsrParent.EnquiryType
                    ObjFrmParameter.TxtParameterName.Focus()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Repeats wp_Fill's query and binding so that types added elsewhere appear, and it clears the
    ''' selection again. Any earlier choice is lost.
    ''' </summary>
    Private Sub btnRefreshEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEnquiryType.Click

        Dim ldta_EnquiryType As New DataTable
        Dim ls_Sql As String

        Try
            ls_Sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & modLogin.eUsrParent.EnquiryType & ""
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""

            clsDataStore.Access.FillStatement(ls_Sql, ldta_EnquiryType)

            cboEnquiryType.DataSource = ldta_EnquiryType
            cboEnquiryType.DisplayMember = "usrcName"
            cboEnquiryType.ValueMember = "usrcID"

            If cboEnquiryType.Items.Count > 0 Then
                cboEnquiryType.SelectedValue = 0
                cboEnquiryType.SelectedIndex = -1
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            ls_Sql = Nothing
            ldta_EnquiryType = Nothing

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click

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

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Without a selection it only sets the error icon and returns, leaving the form open. If the
    ''' update throws, the catch shows the message before Close is reached, so the form also stays
    ''' open.
    ''' </summary>
    Private Sub wp_Save()
        Try
            Dim ll_EnqTypeid As Long

            If IsNothing(cboEnquiryType.SelectedValue) Then
                errProvider.SetError(cboEnquiryType, "Please select the Lead Type.")
                Exit Sub
            End If

            ' SelectedValue is converted to Long implicitly. This works only because the combo's
            ' ValueMember is the numeric usrcID.
            ll_EnqTypeid = cboEnquiryType.SelectedValue

            clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET " & _
                                                "enqType_usrcID=" & ll_EnqTypeid & " WHERE Enqid =" & ll_EnqId)

            ' The type name comes from the displayed combo text, not from the database, and the
            ' error icon is cleared before the form closes.
            ls_TypeName = cboEnquiryType.Text
            errProvider.SetError(cboEnquiryType, "")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SetBackColor()
        'procedure to SET THE BACK-COLOR of form

        Try
            ' Applies the global back color to both the form and its toolbar.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Public Sub New()
        MyBase.New()


        ' InitializeComponent has to run first, because TlStrip only exists after it, and the
        ' custom toolbar renderer is assigned to TlStrip.
        Me.InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer()

    End Sub
End Class
