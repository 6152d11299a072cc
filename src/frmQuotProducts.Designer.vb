' Designer piece of frmQuotProducts, a dialog frmQuotation creates that no file held (one product line of a quotation); written from its callers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotProducts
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
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.lblBrand = New System.Windows.Forms.Label()
        Me.cboBrand = New System.Windows.Forms.ComboBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.txtUnit = New System.Windows.Forms.TextBox()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.lblDiscountPercentage = New System.Windows.Forms.Label()
        Me.txtDiscountPercentage = New System.Windows.Forms.TextBox()
        Me.lblDiscountAmount = New System.Windows.Forms.Label()
        Me.txtDiscountAmount = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(15, 18)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Text = "Product"
        Me.cboProduct.Location = New System.Drawing.Point(140, 15)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(300, 23)
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblBrand.AutoSize = True
        Me.lblBrand.Location = New System.Drawing.Point(15, 49)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Text = "Brand"
        Me.cboBrand.Location = New System.Drawing.Point(140, 46)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(300, 23)
        Me.cboBrand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(15, 80)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Text = "Model"
        Me.txtModel.Location = New System.Drawing.Point(140, 77)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(300, 23)
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(15, 111)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Text = "Quantity"
        Me.txtQty.Location = New System.Drawing.Point(140, 108)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(120, 23)
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(15, 142)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Text = "Unit"
        Me.txtUnit.Location = New System.Drawing.Point(140, 139)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(120, 23)
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(15, 173)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Text = "Rate"
        Me.txtRate.Location = New System.Drawing.Point(140, 170)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(120, 23)
        Me.lblDiscountPercentage.AutoSize = True
        Me.lblDiscountPercentage.Location = New System.Drawing.Point(15, 204)
        Me.lblDiscountPercentage.Name = "lblDiscountPercentage"
        Me.lblDiscountPercentage.Text = "Discount %"
        Me.txtDiscountPercentage.Location = New System.Drawing.Point(140, 201)
        Me.txtDiscountPercentage.Name = "txtDiscountPercentage"
        Me.txtDiscountPercentage.Size = New System.Drawing.Size(120, 23)
        Me.lblDiscountAmount.AutoSize = True
        Me.lblDiscountAmount.Location = New System.Drawing.Point(15, 235)
        Me.lblDiscountAmount.Name = "lblDiscountAmount"
        Me.lblDiscountAmount.Text = "Discount Amount"
        Me.txtDiscountAmount.Location = New System.Drawing.Point(140, 232)
        Me.txtDiscountAmount.Name = "txtDiscountAmount"
        Me.txtDiscountAmount.Size = New System.Drawing.Size(120, 23)
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(15, 266)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        Me.txtAmount.Location = New System.Drawing.Point(140, 263)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 23)
        Me.txtAmount.ReadOnly = True
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(15, 297)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        Me.txtDescription.Location = New System.Drawing.Point(140, 294)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Multiline = True
        Me.txtDescription.Size = New System.Drawing.Size(300, 60)
        Me.btnOk.Location = New System.Drawing.Point(260, 362)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(85, 28)
        Me.btnOk.Text = "&Ok"
        Me.btnCancel.Location = New System.Drawing.Point(355, 362)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 28)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(460, 405)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.lblBrand)
        Me.Controls.Add(Me.cboBrand)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.lblDiscountPercentage)
        Me.Controls.Add(Me.txtDiscountPercentage)
        Me.Controls.Add(Me.lblDiscountAmount)
        Me.Controls.Add(Me.txtDiscountAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuotProducts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quotation Product"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblBrand As System.Windows.Forms.Label
    Friend WithEvents cboBrand As System.Windows.Forms.ComboBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents lblDiscountPercentage As System.Windows.Forms.Label
    Friend WithEvents txtDiscountPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblDiscountAmount As System.Windows.Forms.Label
    Friend WithEvents txtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider

End Class
