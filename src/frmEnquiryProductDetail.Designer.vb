' Designer piece of frmEnquiryProductDetail, a dialog the program creates that no file held; written from its callers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnquiryProductDetail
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
        Me.lblRate = New System.Windows.Forms.Label()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.errDialog = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.errDialog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(15, 18)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Text = "Product"
        Me.cboProduct.Location = New System.Drawing.Point(120, 15)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(300, 23)
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblBrand.AutoSize = True
        Me.lblBrand.Location = New System.Drawing.Point(15, 49)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Text = "Brand"
        Me.cboBrand.Location = New System.Drawing.Point(120, 46)
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.Size = New System.Drawing.Size(300, 23)
        Me.cboBrand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(15, 80)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Text = "Model"
        Me.txtModel.Location = New System.Drawing.Point(120, 77)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(300, 23)
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(15, 111)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Text = "Quantity"
        Me.txtQty.Location = New System.Drawing.Point(120, 108)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(120, 23)
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(15, 142)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Text = "Rate"
        Me.txtRate.Location = New System.Drawing.Point(120, 139)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(120, 23)
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(15, 173)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        Me.txtAmount.Location = New System.Drawing.Point(120, 170)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 23)
        Me.txtAmount.ReadOnly = True
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(15, 204)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        Me.txtDescription.Location = New System.Drawing.Point(120, 201)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(300, 60)
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnOK.Location = New System.Drawing.Point(120, 274)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 25)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnCancel.Location = New System.Drawing.Point(210, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.errDialog.ContainerControl = Me
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 314)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblBrand)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.cboBrand)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnquiryProductDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product"
        CType(Me.errDialog, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents errDialog As System.Windows.Forms.ErrorProvider
End Class
