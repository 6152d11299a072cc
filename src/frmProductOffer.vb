' A dialog that adds or edits one offer row in a DataTable the caller passes in through
' odt_ProdOffer. The caller sets StaticID to a row's primary key to edit it, or leaves it zero to
' add a row. On load, a positive key copies that row's four columns into the date pickers and text
' boxes. OK then either appends a new row or overwrites the found row, and closes the form.
' Closing resets the key and clears the form reference held in ObjectForm.ObjFrmProductOffer.
Imports System.Windows.Forms.DialogResult
Public Class frmProductOffer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Member Variables "

    Private dt_ProdOffer As DataTable
    ''' <summary>
    ''' Primary key of the row being edited; zero means add mode. Example: 5 loads and edits row 5,
    ''' 0 opens a blank form that adds a row.
    ''' </summary>
    Private wl_ProdOffer As Long

#End Region

#Region " Properties "

    Public Property StaticID() As Long
        Get
            Return wl_ProdOffer
        End Get
        Set(ByVal Value As Long)
            wl_ProdOffer = Value
        End Set
    End Property

    Public Property odt_ProdOffer() As DataTable
        Get
            Return dt_ProdOffer
        End Get
        Set(ByVal Value As DataTable)
            dt_ProdOffer = Value
        End Set
    End Property

#End Region

#Region " Methods " ' Implements Methods in the ITransaction

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim predr As DataRow
        ' The table must be set before OK is pressed; the new row follows the table's schema.
        predr = dt_ProdOffer.NewRow
        Try
            ' Dates are stored as strings via CStr, so their text form follows the current
            ' culture; wp_Retrieve parses them back with CDate.
            predr("pfdate") = CStr(dtpOfferDate.Value.Date)
            predr("pfValidDate") = CStr(dtpValidDate.Value.Date)
            predr("pfName") = txtOffName.Text
            predr("pfPrice") = txtOffPrice.Text
            dt_ProdOffer.Rows.Add(predr)
            ' The form closes only after the row is added; on an exception it stays open and shows
            ' the message.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
        Finally
            predr = Nothing
        End Try
    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim prrowindex As Long
        Dim predr As DataRow
        Try

            ' Rows.Find needs a primary key defined on the table, looked up by the value held in
            ' StaticID.
            predr = dt_ProdOffer.Rows.Find(wl_ProdOffer)
            prrowindex = dt_ProdOffer.Rows.IndexOf(predr)
            dt_ProdOffer.Rows(CInt(prrowindex))("pfValidDate") = CStr(dtpValidDate.Value.Date)
            dt_ProdOffer.Rows(CInt(prrowindex))("pfName") = txtOffName.Text
            dt_ProdOffer.Rows(CInt(prrowindex))("pfPrice") = txtOffPrice.Text
            dt_ProdOffer.Rows(CInt(prrowindex))("pfdate") = CStr(dtpOfferDate.Value.Date)
            Me.Close()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "wp_Edit()")
        End Try

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim predr As DataRow
        ' This lookup is outside the Try, so a failure here goes to the caller's handler, such as
        ' the one in Load.
        predr = dt_ProdOffer.Rows.Find(wl_ProdOffer)
        Try
            dtpOfferDate.Value = CDate(predr("pfdate"))
            dtpValidDate.Value = CDate(predr("pfValidDate"))
            txtOffName.Text = CStr(predr("pfName"))
            txtOffPrice.Text = CStr(predr("pfPrice"))
            predr = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Retrieve()")
        End Try

    End Sub


#End Region

#Region " Event Handlers "

    Private Sub frmProductOffer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Only positive keys prefill the form, while btnOk treats any nonzero key, including a
            ' negative one, as an edit.
            If (wl_ProdOffer > 0) Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmProductOffer_Load")
        End Try

    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If (wl_ProdOffer = 0) Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnOk_Click")
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnCancel_Click")
        End Try
    End Sub
    Private Sub frmProductOffer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Reset so the next use of this instance starts in add mode unless StaticID is set
            ' again.
            wl_ProdOffer = 0
            ObjectForm.ObjFrmProductOffer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmProductOffer_Closing()")
        End Try
    End Sub

#End Region

End Class
