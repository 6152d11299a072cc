' Lets the user enter or change one terms-and-conditions text inside a DataTable the caller hands
' over through Terms, with staticID choosing between a new entry and an existing row. On load, a
' positive staticID copies that row's tdTerms into the text box. OK (button or Ctrl+O) validates
' the box, then either appends a new row or updates the row found by key, and closes the form.
' Terms must be set before the form is shown, and staticID too when editing.
Imports System.Data.SqlClient
Public Class frmTermsDetails
    Implements ITransaction
    ''' <summary>
    ''' Key of the row being edited. 0 means a new entry, and wp_Clear and wp_New both reset it to
    ''' 0.
    ''' </summary>
    Dim wl_tdStaticID As Long
    ''' <summary>
    ''' The caller's table, changed in place so the caller sees added or edited rows after the form
    ''' closes. It needs tdTerms and IsDirty columns, and a primary key for Rows.Find.
    ''' </summary>
    Dim wodt_TermsDeatils As DataTable

    Public Property staticID() As Long
        Get
            Return wl_tdStaticID
        End Get
        Set(ByVal value As Long)
            wl_tdStaticID = value
        End Set
    End Property
    Public Property Terms() As DataTable
        Get
            Return wodt_TermsDeatils
        End Get
        Set(ByVal value As DataTable)
            wodt_TermsDeatils = value
        End Set
    End Property

    Private Sub frmTermsDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes only after a Yes on the confirmation box.
            If e.KeyValue = Keys.Escape Then
                Dim wl_Esc As Long
                wl_Esc = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If wl_Esc = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control + Keys.O
                        ' Ctrl+O acts only when the OK button could be clicked, so the shortcut
                        ' obeys the same enabled and visible state as the button.
                        If btnOk.Enabled = True And btnOk.Visible = True Then
                            wp_Ok()
                        End If

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmTermsDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()
            ' A positive key loads the existing text. With 0 or a negative value the box stays
            ' empty for a new entry.
            If wl_tdStaticID > 0 Then
                wp_Retrieve()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Only an exactly empty string is rejected, so text made only of spaces passes.
            If txtTermsCondition.Text = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtTermsCondition, "Please enter Terms and Conditions.")
                txtTermsCondition.Focus()
                Return False
            Else
                errProvider.SetError(txtTermsCondition, "")
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ' The function value is never set to True on this path, so an exception makes the
            ' validation return False.
            Exit Function
        End Try
    End Function
    Sub wp_Add() Implements ITransaction.wp_Add
        Dim wdr_Row As DataRow
        ' The row is created before the Try, so an exception here reaches wp_Ok's handler instead
        ' of this one.
        wdr_Row = wodt_TermsDeatils.NewRow
        Try
            wdr_Row.Item("tdTerms") = txtTermsCondition.Text
            ' Both add and edit set IsDirty to True, so every row touched by this form carries
            ' that flag.
            wdr_Row.Item("IsDirty") = True
            wodt_TermsDeatils.Rows.Add(wdr_Row)
            ' The row already holds its own copy of the text, so clearing the box afterwards does
            ' not affect it.
            wp_Clear()
            wp_Fill()
            Me.Close()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
            Exit Sub
        Finally
            wdr_Row = Nothing
        End Try
    End Sub
    Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtTermsCondition.Text = ""
            errProvider.SetError(txtTermsCondition, "")
            wl_tdStaticID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
        End Try
    End Sub
    Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            Dim drow As DataRow
            Dim dpos As Long
            ' Find searches the table's primary key. If no row matches, IndexOf gives -1, Rows(-1)
            ' throws, and the handler shows the message.
            drow = wodt_TermsDeatils.Rows.Find(wl_tdStaticID)
            dpos = wodt_TermsDeatils.Rows.IndexOf(drow)
            wodt_TermsDeatils.Rows(dpos).Item("tdTerms") = txtTermsCondition.Text
            wodt_TermsDeatils.Rows(dpos).Item("IsDirty") = True
            wp_Clear()
            wp_Fill()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Edit()")
        End Try
    End Sub
    Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Fill()")
        End Try
    End Sub
    Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' The arrow cursor is set after the Try block, so it comes back even when the lookup
        ' fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dRow As DataRow
            dRow = wodt_TermsDeatils.Rows.Find(wl_tdStaticID)
            ' The column value goes to Text by implicit conversion, so a DBNull value would throw
            ' and be reported.
            txtTermsCondition.Text = dRow.Item("tdTerms")
            dRow = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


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
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Ok()
        Try
            If wf_Isvalid() Then
                ' For example, staticID 0 adds a new row, while staticID 5 edits the row whose key
                ' is 5.
                If wl_tdStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "QuotationTracker")
        End Try
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_New()
        Try
            txtTermsCondition.Text = ""
            errProvider.SetError(txtTermsCondition, "")
            ' Resetting the key here makes the next OK add a row instead of overwriting the row
            ' that was loaded.
            wl_tdStaticID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Sub New()
        Me.InitializeComponent()
        ' The renderer can only be set after InitializeComponent, because TlStrip does not exist
        ' before that call.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub txtTermsCondition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTermsCondition.TextChanged
        Try

            ' Shows used length against the limit, so 12 characters with a MaxLength of 500 reads
            ' "12/500".
            lblNotesCount.Text = txtTermsCondition.Text.Length & "/" & txtTermsCondition.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
