<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmForceLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmForceLogin))
        Me.grdforcelogin = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.tsforcelogin = New System.Windows.Forms.ToolStrip()
        Me.tsptitle = New System.Windows.Forms.ToolStripLabel()
        CType(Me.grdforcelogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsforcelogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdforcelogin
        '
        Me.grdforcelogin.AllowUserToAddRows = False
        Me.grdforcelogin.AllowUserToDeleteRows = False
        Me.grdforcelogin.AllowUserToOrderColumns = True
        Me.grdforcelogin.AllowUserToResizeRows = False
        Me.grdforcelogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdforcelogin.BackgroundColor = System.Drawing.Color.White
        Me.grdforcelogin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdforcelogin.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdforcelogin.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdforcelogin.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdforcelogin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdforcelogin.EnableHeadersVisualStyles = False
        Me.grdforcelogin.GridColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grdforcelogin.Location = New System.Drawing.Point(33, 78)
        Me.grdforcelogin.MultiSelect = False
        Me.grdforcelogin.Name = "grdforcelogin"
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdforcelogin.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdforcelogin.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdforcelogin.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdforcelogin.RowTemplate.Height = 20
        Me.grdforcelogin.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdforcelogin.Size = New System.Drawing.Size(328, 223)
        Me.grdforcelogin.StandardTab = True
        Me.grdforcelogin.TabIndex = 1
        Me.grdforcelogin.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(160, 209)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1009
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources.New2018
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbNew.Size = New System.Drawing.Size(56, 42)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save2018
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbSave.Size = New System.Drawing.Size(70, 40)
        Me.tsbSave.Text = "Logout"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.ToolTipText = "Click to Logout (Ctrl L)"
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete2018
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tsbDelete.Size = New System.Drawing.Size(67, 40)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(29, 39)
        Me.tsbClose.Text = "r"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbClose.ToolTipText = "Close (Esc)"
        '
        'tsforcelogin
        '
        Me.tsforcelogin.BackColor = System.Drawing.Color.White
        Me.tsforcelogin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsforcelogin.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tsforcelogin.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsforcelogin.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.tsforcelogin.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbSave, Me.tsbDelete, Me.tsbClose, Me.tsptitle})
        Me.tsforcelogin.Location = New System.Drawing.Point(0, 0)
        Me.tsforcelogin.Name = "tsforcelogin"
        Me.tsforcelogin.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tsforcelogin.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsforcelogin.Size = New System.Drawing.Size(392, 52)
        Me.tsforcelogin.TabIndex = 0
        '
        'tsptitle
        '
        Me.tsptitle.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsptitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsptitle.Font = New System.Drawing.Font("Verdana", 18.0!)
        Me.tsptitle.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.tsptitle.Name = "tsptitle"
        Me.tsptitle.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tsptitle.Size = New System.Drawing.Size(174, 40)
        Me.tsptitle.Text = "Force Logout"
        '
        'frmForceLogin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(392, 366)
        Me.Controls.Add(Me.grdforcelogin)
        Me.Controls.Add(Me.tsforcelogin)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmForceLogin"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Force Logout"
        CType(Me.grdforcelogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsforcelogin.ResumeLayout(False)
        Me.tsforcelogin.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdforcelogin As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsforcelogin As System.Windows.Forms.ToolStrip
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
End Class
