<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCusContactPersonDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboDesignation = New System.Windows.Forms.ComboBox
        Me.lblDesignation = New System.Windows.Forms.Label
        Me.txtCPEmailAddress = New System.Windows.Forms.TextBox
        Me.lblCPDWebSite = New System.Windows.Forms.Label
        Me.txtCPDEmail = New System.Windows.Forms.TextBox
        Me.lblCPDEmail = New System.Windows.Forms.Label
        Me.txtCPMobNo = New System.Windows.Forms.TextBox
        Me.lblMobNo = New System.Windows.Forms.Label
        Me.txtCPDTelNo = New System.Windows.Forms.TextBox
        Me.lblCPDTelephoneNo = New System.Windows.Forms.Label
        Me.txtCPDAddress = New System.Windows.Forms.TextBox
        Me.lblCPDAddress = New System.Windows.Forms.Label
        Me.txtCPDName = New System.Windows.Forms.TextBox
        Me.lblCPDName = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cboDesignation
        '
        Me.cboDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesignation.FormattingEnabled = True
        Me.cboDesignation.Location = New System.Drawing.Point(166, 265)
        Me.cboDesignation.Name = "cboDesignation"
        Me.cboDesignation.Size = New System.Drawing.Size(232, 21)
        Me.cboDesignation.TabIndex = 57
        '
        'lblDesignation
        '
        Me.lblDesignation.AutoSize = True
        Me.lblDesignation.Location = New System.Drawing.Point(39, 265)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblDesignation.TabIndex = 56
        Me.lblDesignation.Text = "Designation"
        '
        'txtCPEmailAddress
        '
        Me.txtCPEmailAddress.Location = New System.Drawing.Point(166, 231)
        Me.txtCPEmailAddress.Name = "txtCPEmailAddress"
        Me.txtCPEmailAddress.Size = New System.Drawing.Size(232, 20)
        Me.txtCPEmailAddress.TabIndex = 55
        '
        'lblCPDWebSite
        '
        Me.lblCPDWebSite.AutoSize = True
        Me.lblCPDWebSite.Location = New System.Drawing.Point(39, 234)
        Me.lblCPDWebSite.Name = "lblCPDWebSite"
        Me.lblCPDWebSite.Size = New System.Drawing.Size(121, 13)
        Me.lblCPDWebSite.TabIndex = 54
        Me.lblCPDWebSite.Text = "Personal E-Mail Address"
        '
        'txtCPDEmail
        '
        Me.txtCPDEmail.Location = New System.Drawing.Point(166, 200)
        Me.txtCPDEmail.Name = "txtCPDEmail"
        Me.txtCPDEmail.Size = New System.Drawing.Size(232, 20)
        Me.txtCPDEmail.TabIndex = 53
        '
        'lblCPDEmail
        '
        Me.lblCPDEmail.AutoSize = True
        Me.lblCPDEmail.Location = New System.Drawing.Point(39, 207)
        Me.lblCPDEmail.Name = "lblCPDEmail"
        Me.lblCPDEmail.Size = New System.Drawing.Size(77, 13)
        Me.lblCPDEmail.TabIndex = 52
        Me.lblCPDEmail.Text = "E-Mail Address"
        '
        'txtCPMobNo
        '
        Me.txtCPMobNo.Location = New System.Drawing.Point(166, 170)
        Me.txtCPMobNo.Name = "txtCPMobNo"
        Me.txtCPMobNo.Size = New System.Drawing.Size(232, 20)
        Me.txtCPMobNo.TabIndex = 51
        '
        'lblMobNo
        '
        Me.lblMobNo.AutoSize = True
        Me.lblMobNo.Location = New System.Drawing.Point(39, 173)
        Me.lblMobNo.Name = "lblMobNo"
        Me.lblMobNo.Size = New System.Drawing.Size(69, 13)
        Me.lblMobNo.TabIndex = 50
        Me.lblMobNo.Text = "Mobile No(s)."
        '
        'txtCPDTelNo
        '
        Me.txtCPDTelNo.Location = New System.Drawing.Point(166, 138)
        Me.txtCPDTelNo.Name = "txtCPDTelNo"
        Me.txtCPDTelNo.Size = New System.Drawing.Size(232, 20)
        Me.txtCPDTelNo.TabIndex = 49
        '
        'lblCPDTelephoneNo
        '
        Me.lblCPDTelephoneNo.AutoSize = True
        Me.lblCPDTelephoneNo.Location = New System.Drawing.Point(39, 141)
        Me.lblCPDTelephoneNo.Name = "lblCPDTelephoneNo"
        Me.lblCPDTelephoneNo.Size = New System.Drawing.Size(89, 13)
        Me.lblCPDTelephoneNo.TabIndex = 48
        Me.lblCPDTelephoneNo.Text = "Telephone No(s)."
        '
        'txtCPDAddress
        '
        Me.txtCPDAddress.Location = New System.Drawing.Point(165, 52)
        Me.txtCPDAddress.Multiline = True
        Me.txtCPDAddress.Name = "txtCPDAddress"
        Me.txtCPDAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCPDAddress.Size = New System.Drawing.Size(232, 74)
        Me.txtCPDAddress.TabIndex = 47
        '
        'lblCPDAddress
        '
        Me.lblCPDAddress.AutoSize = True
        Me.lblCPDAddress.Location = New System.Drawing.Point(39, 52)
        Me.lblCPDAddress.Name = "lblCPDAddress"
        Me.lblCPDAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblCPDAddress.TabIndex = 46
        Me.lblCPDAddress.Text = "Address"
        '
        'txtCPDName
        '
        Me.txtCPDName.Location = New System.Drawing.Point(165, 22)
        Me.txtCPDName.Name = "txtCPDName"
        Me.txtCPDName.Size = New System.Drawing.Size(232, 20)
        Me.txtCPDName.TabIndex = 45
        '
        'lblCPDName
        '
        Me.lblCPDName.AutoSize = True
        Me.lblCPDName.Location = New System.Drawing.Point(39, 25)
        Me.lblCPDName.Name = "lblCPDName"
        Me.lblCPDName.Size = New System.Drawing.Size(35, 13)
        Me.lblCPDName.TabIndex = 44
        Me.lblCPDName.Text = "Name"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(185, 320)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 58
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(306, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 59
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCusContactPersonDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(461, 368)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboDesignation)
        Me.Controls.Add(Me.lblDesignation)
        Me.Controls.Add(Me.txtCPEmailAddress)
        Me.Controls.Add(Me.lblCPDWebSite)
        Me.Controls.Add(Me.txtCPDEmail)
        Me.Controls.Add(Me.lblCPDEmail)
        Me.Controls.Add(Me.txtCPMobNo)
        Me.Controls.Add(Me.lblMobNo)
        Me.Controls.Add(Me.txtCPDTelNo)
        Me.Controls.Add(Me.lblCPDTelephoneNo)
        Me.Controls.Add(Me.txtCPDAddress)
        Me.Controls.Add(Me.lblCPDAddress)
        Me.Controls.Add(Me.txtCPDName)
        Me.Controls.Add(Me.lblCPDName)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCusContactPersonDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contact Person Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboDesignation As System.Windows.Forms.ComboBox
    Friend WithEvents lblDesignation As System.Windows.Forms.Label
    Friend WithEvents txtCPEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCPDWebSite As System.Windows.Forms.Label
    Friend WithEvents txtCPDEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblCPDEmail As System.Windows.Forms.Label
    Friend WithEvents txtCPMobNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMobNo As System.Windows.Forms.Label
    Friend WithEvents txtCPDTelNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCPDTelephoneNo As System.Windows.Forms.Label
    Friend WithEvents txtCPDAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCPDAddress As System.Windows.Forms.Label
    Friend WithEvents txtCPDName As System.Windows.Forms.TextBox
    Friend WithEvents lblCPDName As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
