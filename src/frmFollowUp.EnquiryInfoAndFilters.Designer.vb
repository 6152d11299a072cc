Imports Infragistics.Win
Partial Class frmFollowUp
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsdbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiChangeEnquiryType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiChangeTentativeClosureDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddFollowUpDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddAttachment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grdFTP As System.Windows.Forms.DataGridView
    Friend WithEvents btnmnuCmsAttachemntS As System.Windows.Forms.Button
    Friend WithEvents lblNextFollowupDetails As System.Windows.Forms.Label
    Friend WithEvents btnRefreshFUP As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tspIcon As System.Windows.Forms.ToolStripLabel
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtEnqStage As System.Windows.Forms.TextBox
    Friend WithEvents lblLeadStage As System.Windows.Forms.Label
    Friend WithEvents btnEnqStage As System.Windows.Forms.Button
    Friend WithEvents btnPriority As System.Windows.Forms.Button
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCombo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchText As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearchCombo As System.Windows.Forms.Label
    Friend WithEvents lblSearchText As System.Windows.Forms.Label
    Friend WithEvents picCustomer As System.Windows.Forms.PictureBox
    Friend WithEvents txtEnqRegion As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqRegion As System.Windows.Forms.Label
    Friend WithEvents txtEnqType As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqType As System.Windows.Forms.Label
    Friend WithEvents TxtTentClosureDate As System.Windows.Forms.TextBox
    Friend WithEvents lblTentClosureDate As System.Windows.Forms.Label
    Friend WithEvents txtAssignedTo As System.Windows.Forms.TextBox
    Friend WithEvents lblAssignedTo As System.Windows.Forms.Label
    Friend WithEvents btnEnquiryType As System.Windows.Forms.Button
    Friend WithEvents btnTentClosureDate As System.Windows.Forms.Button
    Friend WithEvents chkPendingFup As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdContact As System.Windows.Forms.DataGridView
    Friend WithEvents lblContactDetails As System.Windows.Forms.Label
    Friend WithEvents tsbView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents lblFiltered As System.Windows.Forms.Label
    Friend WithEvents cmsShowFupDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddFollowup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoreDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFilter As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmsDateFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiUnattanded As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiYesterday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTomorrow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents uegbCustomSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btncusClose As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDateQ As System.Windows.Forms.Button
    Friend WithEvents btnFilter As System.Windows.Forms.Button

End Class
