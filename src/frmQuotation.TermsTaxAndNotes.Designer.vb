Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnAddQuotTypeCombo As System.Windows.Forms.Button
    Friend WithEvents btnRefreshQuotTypeCombo As System.Windows.Forms.Button


    Friend WithEvents utpcTerms As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboTermsName As System.Windows.Forms.ComboBox
    Friend WithEvents lblTermsName As System.Windows.Forms.Label
    Friend WithEvents grdTerms As System.Windows.Forms.DataGridView
    Friend WithEvents lblrounding As System.Windows.Forms.Label
    Friend WithEvents txtRounding As System.Windows.Forms.TextBox
    Friend WithEvents txtLead As System.Windows.Forms.TextBox
    Friend WithEvents lblLead As System.Windows.Forms.Label
    Friend WithEvents btnAddCustomer As System.Windows.Forms.Button
    Friend WithEvents btnLeadOpen As System.Windows.Forms.Button
    Friend WithEvents btnContract As System.Windows.Forms.Button
    Friend WithEvents btnCustomer As System.Windows.Forms.Button
    Friend WithEvents utpcTax As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdTax As System.Windows.Forms.DataGridView
    Friend WithEvents lblTaxDetails As System.Windows.Forms.Label
    Friend WithEvents btnMnuTax As System.Windows.Forms.Button
    Friend WithEvents cmsTax As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiTaxAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTaxEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTaxDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCreatedby As System.Windows.Forms.TextBox
    Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
    Friend WithEvents tsddbMore As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiCreateCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRound As System.Windows.Forms.Button
    Friend WithEvents tsddbPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiPlainPaper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLetterHead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReverseCalculator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboCreatedBy As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrialentry As System.Windows.Forms.Label
    Friend WithEvents btnSearchClose As System.Windows.Forms.Button
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents utpcNotes As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtHeaderNote As System.Windows.Forms.TextBox
    Friend WithEvents lblHeaderNote As System.Windows.Forms.Label
    Friend WithEvents txtThankYouNote As System.Windows.Forms.TextBox
    Friend WithEvents lblThankYouNote As System.Windows.Forms.Label
    Friend WithEvents lblNotesCountThankYou As System.Windows.Forms.Label
    Friend WithEvents lblNotesCountHeader As System.Windows.Forms.Label
    Friend WithEvents cmsQuickDateQ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiQPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQPreviousYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQCurrentYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNext As System.Windows.Forms.ToolStripMenuItem
End Class
