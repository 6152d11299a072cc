' Works a tax-inclusive amount back to its pre-tax value as the user types. Each edit to the
' amount or tax box flags non-numeric text through the error provider and then recalculates,
' writing the result to txtFinalAmount. The toolbar copy button or Ctrl+C puts that result on the
' clipboard, and Escape asks before closing. Each handler shows any exception in a message box
' instead of passing it on.
Imports System.Windows.Forms
Public Class frmReverseCalculation
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Call wp_Close()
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
    Private Sub wp_ReverseCalculator()
        Try

            ' The result is cleared unless both boxes hold numbers. For example, amount 118 with
            ' tax 18 gives 118 / 1.18 = 100.00.
            If IsNumeric(Trim(Me.txtTax.Text)) And IsNumeric(Trim(Me.txtAmount.Text)) Then
                ' Tax is typed as a whole percentage, so 18 becomes 0.18 here.
                Dim dbTaxPercentage As Double = CDbl(Me.txtTax.Text) / 100
                Me.txtFinalAmount.Text = Math.Round(CDbl(Me.txtAmount.Text) / (dbTaxPercentage + 1), 2)
            Else
                Me.txtFinalAmount.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    Private Sub frmReverseCalculation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim lResult As Long
        Try
            If e.KeyValue = System.Windows.Forms.Keys.Escape Then
                lResult = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                ' MsgBox returns 6 when the user picks Yes, so any other answer leaves the form
                ' open.
                If lResult = 6 Then
                    Call wp_Close()
                End If
            End If
            If e.Control = True Then
                ' KeyData carries every held modifier, so Ctrl+C matches here but Ctrl+Shift+C
                ' does not.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.C
                        ' The shortcut follows the toolbar button's state, so it does nothing when
                        ' copying is hidden or disabled.
                        If Me.tsbCopy.Enabled = True And Me.tsbCopy.Visible = True Then
                            Call Me.wp_Copy()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Me.TlStripRC.Renderer = New ClsToolbarRenderer()

    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        Try
            If Not IsNumeric(Trim(Me.txtAmount.Text)) Then
                ' An empty message clears the error mark, and the recalculation below runs either
                ' way.
                Me.errProvider.SetError(Me.txtAmount, "Please enter Amount in Numeric ")
            Else
                Me.errProvider.SetError(Me.txtAmount, "")
            End If

            Call wp_ReverseCalculator()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax.TextChanged
        Try
            If Not IsNumeric(Trim(Me.txtTax.Text)) Then
                Me.errProvider.SetError(Me.txtTax, "Please enter Tax in Numeric ")
            Else
                Me.errProvider.SetError(Me.txtTax, "")
            End If

            Call wp_ReverseCalculator()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub tsbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopy.Click
        Try
            Call Me.wp_Copy()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Copy()
        Try
            ' Clearing first means an empty result leaves the clipboard empty instead of holding
            ' an older value.
            Clipboard.Clear()
            If Me.txtFinalAmount.Text <> "" Then
                Clipboard.SetText(Me.txtFinalAmount.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmReverseCalculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
