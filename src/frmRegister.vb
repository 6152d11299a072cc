''' <summary>
''' The licence window of the Admin > Settings > License menu (frmMain.tsmRegisteredTo_Click): shows the
''' edition and the state of this copy's licence (og_License). It only reads the licence and changes nothing.
''' </summary>
Public Class frmRegister

    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblProduct.Text = Product_Name & " " & Product_Edition
            If og_License Is Nothing OrElse Not og_License.IsValid() Then
                lblLicence.Text = "This copy is not licensed."
            Else
                lblLicence.Text = "Licensed until " & og_License.ExpiryDate.ToShortDateString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
