Imports SpinsoKey.SpinsoKeyManager
Imports System.ComponentModel
Imports System.Drawing.Printing
Public Class frmChangePassword
    Implements ITransaction

    ''' <summary>
    ''' Add, modify and delete rights for this form; they are read right after wf_CheckModuleRights
    ''' is called with them, and any flag it leaves unset stays False.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    'Valid before save - mandatory field validations
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Checks the three boxes in order and stops at the first empty one, so only one error icon
        ' shows at a time. Trim makes a box holding only spaces count as empty. If an exception is
        ' caught, the function returns its default False after showing the message.
        Try
            If Trim(txtOldPwd.Text) = "" Then
                errProvider.SetError(txtOldPwd, "Plese Enter Old Password")
                wf_Isvalid = False
                Exit Function
            End If
            If Trim(txtNewPwd.Text) = "" Then
                errProvider.SetError(txtNewPwd, "Please Enter New Password")
                wf_Isvalid = False
                Exit Function
            End If
            If Trim(txtConfirmPwd.Text) = "" Then
                errProvider.SetError(txtConfirmPwd, "Please Enter Confirm Password")
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    'Add 
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    'clear all controls

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Empties all three boxes and removes any error icons, so the form is ready for another
        ' change after a successful save.
        Try
            txtConfirmPwd.Text = ""
            txtNewPwd.Text = ""
            txtOldPwd.Text = ""
            errProvider.SetError(txtConfirmPwd, "")
            errProvider.SetError(txtNewPwd, "")
            errProvider.SetError(txtOldPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    'Delete()
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    'Edit()
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    'Fill
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    'Retrieve
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub frmChangePassword_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' Runs on every resize, so the title is set again each time the client area changes size.
        Me.Cursor = Cursors.WaitCursor
        Try

            gp_SetFormTitle(Me, "Change Password")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmChangePassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim iResponce As Long
        Try
            ' Escape closes the form only after the user answers Yes to the prompt.
            If e.KeyValue = Keys.Escape Then
                iResponce = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If iResponce = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData must equal exactly Ctrl+S. Ctrl+Shift+S, for example, carries an
                    ' extra modifier bit and does not match.
                    Case Keys.S Or Keys.Control
                        ' The shortcut goes through the same enabled and visible gate as the
                        ' button, so the rights check in wp_CheckRightsOnLoad also limits Ctrl+S.
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_Save()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Cursor = Cursors.WaitCursor
            ' Rights are applied once, at load, before the user can type or save.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmChangePassword_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the shared ObjFrmChangePassword reference, so it no longer points at this
            ' closing instance.
            ObjFrmChangePassword = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Typing in a box removes that box's error icon, which wf_Isvalid or wp_Save may have set.
    ''' </summary>
    Private Sub txtOldPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldPwd.TextChanged
        errProvider.SetError(txtOldPwd, "")
    End Sub

    Private Sub txtNewPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPwd.TextChanged
        errProvider.SetError(txtNewPwd, "")
    End Sub

    Private Sub txtConfirmPwd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.TextChanged
        errProvider.SetError(txtConfirmPwd, "")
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

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Save()
        Dim lCount As Long
        Dim sSQL As String

        Try
            ' Save runs only when all three boxes have text. The password checks happen in this
            ' order: old password first, then new against confirm.
            If wf_Isvalid() Then

                ' Single quotes are doubled so the typed text stays inside the SQL string literal.
                ' The row is limited to the current employee, gl_EmpID.
                sSQL = "SELECT empid FROM Employee WHERE empPassword='" & Trim(txtOldPwd.Text.Replace("'", "''")) & "' AND empid=" & gl_EmpID

                lCount = clsDataStore.Access.GetSingleValue(sSQL)

                ' The returned empid is read as a number. A value above zero means a row with this
                ' employee's id and the given old password exists.
                If lCount > 0 Then
                    ' Both sides are trimmed and quote-doubled before the comparison, so
                    ' surrounding spaces are ignored. For example, "abc " and "abc" match, and
                    ' "abc" is what gets stored.
                    If Trim(txtNewPwd.Text.Replace("'", "''")) = Trim(txtConfirmPwd.Text.Replace("'", "''")) Then
                        sSQL = "UPDATE Employee Set empPassword='" & Trim(txtNewPwd.Text.Replace("'", "''")) & "' WHERE empid=" & gl_EmpID

                        clsDataStore.Access.UpdateStatement(sSQL)

                        MsgBox("Password Saved.", MsgBoxStyle.Information, "QuotationTracker")
                        wp_Clear()
                        ' On success the Sub exits here, so the reset lines below run only when
                        ' validation failed or the old password did not match.
                        Exit Sub
                    Else
                        MsgBox("New Password & Confirm Password Did Not Match !!!", MsgBoxStyle.Exclamation, "QuotationTracker")
                        ' On a mismatch, both boxes are flagged and their text is kept so the user
                        ' can correct either one.
                        errProvider.SetError(txtNewPwd, "New Password & Confirm Password Did Not Match")
                        errProvider.SetError(txtConfirmPwd, "New Password & Confirm Password Did Not Match")
                        Exit Sub
                    End If
                Else
                    MsgBox("Old Password Did Not Match !!!", MsgBoxStyle.Critical, "QuotationTracker")
                End If
            End If
            lCount = 0
            sSQL = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the rights lookup. The save button then keeps the enabled
            ' state set in the designer.
            If Not gl_ProfileID = -1 Then
                Call wf_CheckModuleRights(29, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    btnSave.Enabled = True
                End If


                ' This block overwrites the result of the add check, so the final enabled state of
                ' btnSave follows bw_Modify alone. For example, add True with modify False leaves
                ' the button disabled.
                If bw_Modify = False Then
                    btnSave.Enabled = False
                ElseIf bw_Modify = True Then
                    btnSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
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

        ' Swaps in the custom renderer after InitializeComponent has created TlStrip, because the
        ' toolbar must exist before its renderer can be set.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
End Class
