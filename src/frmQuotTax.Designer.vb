' Designer piece of frmQuotTax, a dialog frmQuotation creates that no file held (one tax line of a quotation); written from its callers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotTax
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTax = New System.Windows.Forms.Label()
        Me.cboTax = New System.Windows.Forms.ComboBox()
        Me.lblTaxableItem = New System.Windows.Forms.Label()
        Me.cboTaxableItem = New System.Windows.Forms.ComboBox()
        Me.lblTaxableAmount = New System.Windows.Forms.Label()
        Me.txtTaxableAmount = New System.Windows.Forms.TextBox()
        Me.lblPercentage = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.grdtax = New System.Windows.Forms.DataGridView()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdtax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblTax.AutoSize = True
        Me.lblTax.Location = New System.Drawing.Point(15, 18)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Text = "Tax"
        Me.cboTax.Location = New System.Drawing.Point(140, 15)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(250, 23)
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblTaxableItem.AutoSize = True
        Me.lblTaxableItem.Location = New System.Drawing.Point(15, 49)
        Me.lblTaxableItem.Name = "lblTaxableItem"
        Me.lblTaxableItem.Text = "Taxable Item"
        Me.cboTaxableItem.Location = New System.Drawing.Point(140, 46)
        Me.cboTaxableItem.Name = "cboTaxableItem"
        Me.cboTaxableItem.Size = New System.Drawing.Size(250, 23)
        Me.cboTaxableItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblTaxableAmount.AutoSize = True
        Me.lblTaxableAmount.Location = New System.Drawing.Point(15, 80)
        Me.lblTaxableAmount.Name = "lblTaxableAmount"
        Me.lblTaxableAmount.Text = "Taxable Amount"
        Me.txtTaxableAmount.Location = New System.Drawing.Point(140, 77)
        Me.txtTaxableAmount.Name = "txtTaxableAmount"
        Me.txtTaxableAmount.Size = New System.Drawing.Size(120, 23)
        Me.txtTaxableAmount.ReadOnly = True
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(15, 111)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Text = "Tax %"
        Me.txtPercentage.Location = New System.Drawing.Point(140, 108)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(120, 23)
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(15, 142)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Tax Amount"
        Me.txtAmount.Location = New System.Drawing.Point(140, 139)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 23)
        Me.txtAmount.ReadOnly = True
        Me.grdtax.Location = New System.Drawing.Point(15, 170)
        Me.grdtax.Name = "grdtax"
        Me.grdtax.Size = New System.Drawing.Size(400, 120)
        Me.grdtax.ReadOnly = True
        Me.grdtax.AllowUserToAddRows = False
        Me.grdtax.AllowUserToDeleteRows = False
        Me.btnOk.Location = New System.Drawing.Point(235, 170 + 130)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(85, 28)
        Me.btnOk.Text = "&Ok"
        Me.btnCancel.Location = New System.Drawing.Point(330, 170 + 130)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 28)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 370)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTaxableItem)
        Me.Controls.Add(Me.cboTaxableItem)
        Me.Controls.Add(Me.lblTaxableAmount)
        Me.Controls.Add(Me.txtTaxableAmount)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.grdtax)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuotTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quotation Tax"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdtax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableItem As System.Windows.Forms.Label
    Friend WithEvents cboTaxableItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxableAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents grdtax As System.Windows.Forms.DataGridView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider

End Class
