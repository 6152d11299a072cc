' Designer piece of frmSystemCheck, the system-check window that the Control Panel's Others tab opens
' (frmCpNew btnSystemCheck); no file of the program held it, so it is written plainly here.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemCheck
    Inherits System.Windows.Forms.Form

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

    Private Sub InitializeComponent()
        Me.lvwCheck = New System.Windows.Forms.ListView
        Me.colCheck = New System.Windows.Forms.ColumnHeader
        Me.colResult = New System.Windows.Forms.ColumnHeader
        Me.TlStripCheck = New System.Windows.Forms.ToolStrip
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.TlStripCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStripCheck
        '
        Me.TlStripCheck.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.tsbClose})
        Me.TlStripCheck.Name = "TlStripCheck"
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Text = "Check Again"
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Text = "Close"
        '
        'lvwCheck
        '
        Me.lvwCheck.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCheck, Me.colResult})
        Me.lvwCheck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwCheck.FullRowSelect = True
        Me.lvwCheck.Name = "lvwCheck"
        Me.lvwCheck.View = System.Windows.Forms.View.Details
        Me.colCheck.Text = "Check"
        Me.colCheck.Width = 220
        Me.colResult.Text = "Result"
        Me.colResult.Width = 320
        '
        'frmSystemCheck
        '
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.Controls.Add(Me.lvwCheck)
        Me.Controls.Add(Me.TlStripCheck)
        Me.Name = "frmSystemCheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Check"
        Me.TlStripCheck.ResumeLayout(False)
        Me.TlStripCheck.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lvwCheck As System.Windows.Forms.ListView
    Friend WithEvents colCheck As System.Windows.Forms.ColumnHeader
    Friend WithEvents colResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents TlStripCheck As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
End Class
