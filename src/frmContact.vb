' A contact of a lead (frmNewEnquiry's Contacts tab), written from its callers: staticID 0 adds a row to the
' Contact table, any other value edits the row with that LCDetailStaticID. The lead's Save stores the rows.
Public Class frmContact

    Public Property staticID As Long
    Public Property Contact As DataTable

    Private Sub frmContact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If staticID <> 0 Then
                Dim ldr_Row As DataRow = Contact.Rows.Find(staticID)
                txtName.Text = ldr_Row("lConName").ToString()
                txtDesignation.Text = ldr_Row("lConDesignation").ToString()
                txtMobile.Text = ldr_Row("lConMobile").ToString()
                txtTelephone.Text = ldr_Row("lConTelephone").ToString()
                txtEmailID.Text = ldr_Row("lConEmailID").ToString()
                txtAddress.Text = ldr_Row("lConAddress").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Trim(txtName.Text) = "" Then
                errDialog.SetError(txtName, "Please enter the contact name")
                MsgBox("Please enter the contact name", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            Dim ldr_Row As DataRow = wf_StoreRow()
            ldr_Row("lConName") = Trim(txtName.Text)
            ldr_Row("lConDesignation") = Trim(txtDesignation.Text)
            ldr_Row("lConMobile") = Trim(txtMobile.Text)
            ldr_Row("lConTelephone") = Trim(txtTelephone.Text)
            ldr_Row("lConEmailID") = Trim(txtEmailID.Text)
            ldr_Row("lConAddress") = Trim(txtAddress.Text)
            If ldr_Row.RowState = DataRowState.Detached Then Contact.Rows.Add(ldr_Row)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>The row of Contact the entry goes to: a new one, or the one being edited.</summary>
    Protected Overridable Function wf_StoreRow() As DataRow
        Return If(staticID = 0, Contact.NewRow(), Contact.Rows.Find(staticID))
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
