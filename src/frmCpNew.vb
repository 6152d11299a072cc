Option Strict On
Imports IxdeTraControls.clsUtilities
Imports IxdeTraControls.clsCommonUi
Imports System.Data.SqlClient
Imports System.Security.AccessControl
Imports System.Management
Imports System.Net.Mail
Imports Microsoft.Win32
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the container disposal is guarded; an exception it throws still reaches the caller,
        ' but only after the Finally block has run.
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is released only on the True
            ' path. components stays Nothing when no component was placed in a container, hence
            ' the check.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component added to it. Components that are
                ' not child controls of the form, such as a ToolTip or an ErrorProvider, are
                ' released through this path only if they were added to the container.
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still releases its window handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in the other partial files of this class bind to
    ''' these fields. Renaming a field breaks those clauses at compile time. Assigning a new object
    ''' to a field detaches its handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ugCPHeader As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' A WinForms Label never takes focus, so a mnemonic ampersand in its text sends focus to the
    ''' next control in tab order instead.
    ''' </summary>
    Friend WithEvents lblCPCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' Each UltraTabPageControl is the container for one tab's controls. Switching tabs hides one
    ''' page and shows another, so controls on hidden pages keep their values and code can still
    ''' read them.
    ''' </summary>
    Friend WithEvents utControlPanel As Infragistics.Win.UltraWinTabControl.UltraTabControl
    ''' <summary>
    ''' An UltraTabSharedControlsPage holds controls that the tab control shows on every tab rather
    ''' than on one page, so anything placed here appears on every tab.
    ''' </summary>
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    ''' <summary>
    ''' This is the only page with a descriptive name. The others differ only by a numeric suffix,
    ''' and that suffix does not set their order on the tab control.
    ''' </summary>
    Friend WithEvents utpCurrency As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' A ToolTip is a component rather than a control, so it sits in no Controls collection. Each
    ''' control's tip text is assigned through SetToolTip, not through a property on that control.
    ''' </summary>
    Friend WithEvents ToolTipControlPanel As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Button.Click also fires when the button is the form's AcceptButton and Enter is pressed, or
    ''' when its mnemonic key is used, so a handler cannot assume a mouse click.
    ''' </summary>
    Friend WithEvents btnBupPath As System.Windows.Forms.Button
    Friend WithEvents btnBupVerify As System.Windows.Forms.Button
    Friend WithEvents lblBupPath As System.Windows.Forms.Label
    Friend WithEvents btnBupSave As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox.Text returns an empty string rather than Nothing when the box is cleared. Emptiness
    ''' checks therefore need String.IsNullOrEmpty or IsNullOrWhiteSpace, not a test for Nothing.
    ''' </summary>
    Friend WithEvents txtBupPath As System.Windows.Forms.TextBox
    Friend WithEvents lblComplaint As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkClicked is raised only for a click inside the link area, while Click fires for any click
    ''' on the label, so the handled event decides which clicks count.
    ''' </summary>
    Friend WithEvents lbllnkQuotation As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Items on a ToolStrip are ToolStripItem components, not controls, so a search of the form's
    ''' Controls collection never finds them.
    ''' </summary>
    Friend WithEvents tlStripControlPanel As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' A ToolStripButton has no window handle of its own; its Click is raised by the ToolStrip that
    ''' owns it.
    ''' </summary>
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnDMSPath As System.Windows.Forms.Button
    Friend WithEvents txtDMSpath As System.Windows.Forms.TextBox
    Friend WithEvents lblDMSpath As System.Windows.Forms.Label
    Friend WithEvents btnDMSSave As System.Windows.Forms.Button
    Friend WithEvents btnDMSVerify As System.Windows.Forms.Button
    Friend WithEvents txtFTPUrl As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Whether the typed characters are masked depends on the PasswordChar or UseSystemPasswordChar
    ''' property, not on the field name.
    ''' </summary>
    Friend WithEvents txtFTPPass As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblFTPUrl As System.Windows.Forms.Label
    Friend WithEvents lblFTPPass As System.Windows.Forms.Label
    Friend WithEvents lblFTPUserid As System.Windows.Forms.Label
    Friend WithEvents btnFTPSave As System.Windows.Forms.Button
    Friend WithEvents btnFTPVerify As System.Windows.Forms.Button
    Friend WithEvents picCP As System.Windows.Forms.PictureBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtEmpSenderName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpURL As System.Windows.Forms.TextBox
    Friend WithEvents btnEmpSave As System.Windows.Forms.Button
    Friend WithEvents lblEmpSenderName As System.Windows.Forms.Label
    Friend WithEvents lblEmpPwd As System.Windows.Forms.Label
    Friend WithEvents lblEmpUserName As System.Windows.Forms.Label
    Friend WithEvents lblEmpURL As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeSMS As System.Windows.Forms.Label
    Friend WithEvents lblCustomerSMS As System.Windows.Forms.Label
    Friend WithEvents btnCusSave As System.Windows.Forms.Button
    Friend WithEvents txtCusSendername As System.Windows.Forms.TextBox
    Friend WithEvents txtCusPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtCusUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtCusURL As System.Windows.Forms.TextBox
    Friend WithEvents lblSendername As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblEmpMail As System.Windows.Forms.Label
    Friend WithEvents lblEmpSMTP As System.Windows.Forms.Label
    Friend WithEvents lblEmpHostName As System.Windows.Forms.Label
    Friend WithEvents lblEmpEmail As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblEmpPasswd As System.Windows.Forms.Label
    Friend WithEvents lblCusPwd As System.Windows.Forms.Label
    Friend WithEvents lblCusSMTP As System.Windows.Forms.Label
    Friend WithEvents lblCusHostName As System.Windows.Forms.Label
    Friend WithEvents lblCusEmail As System.Windows.Forms.Label
    Friend WithEvents lblCusName As System.Windows.Forms.Label
    Friend WithEvents txtEmpName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpPasswd As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpSMTP As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpHostName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCusPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtCusSMTP As System.Windows.Forms.TextBox
    Friend WithEvents txtCusHostname As System.Windows.Forms.TextBox
    Friend WithEvents txtCusEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCusName As System.Windows.Forms.TextBox
    Friend WithEvents btnMailCusSave As System.Windows.Forms.Button
    Friend WithEvents btnEmailEmpSave As System.Windows.Forms.Button
    Friend WithEvents lblFinancial As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    ''' <summary>
    ''' With the DropDown style a user can type text that matches no item, which leaves
    ''' SelectedIndex at -1 while Text is non-empty. With DropDownList, Text either matches an item
    ''' or is empty.
    ''' </summary>
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cboDate As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnYearSave As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged whenever the value actually changes, just as
    ''' a user click does. Handlers bound with Handles therefore also run while saved values are
    ''' loaded into the form.
    ''' </summary>
    Friend WithEvents chkCusSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmpSSl As System.Windows.Forms.CheckBox
    Friend WithEvents btnVerifyYear As System.Windows.Forms.Button
    Friend WithEvents lblFinancialcurrentDate As System.Windows.Forms.Label
    Friend WithEvents btnETemplate As System.Windows.Forms.Button
    Friend WithEvents btnCTemplate As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip is not a child of the form and shows only when opened by code or through
    ''' a control's ContextMenuStrip property, so it belongs to no tab page.
    ''' </summary>
    Friend WithEvents CmsESMSTemplate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmsCSMSTemplate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents chkAttachment As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttachS As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmpSms As System.Windows.Forms.CheckBox
    Friend WithEvents chkCusSms As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmpMail As System.Windows.Forms.CheckBox
    Friend WithEvents chkCusMail As System.Windows.Forms.CheckBox
    Friend WithEvents chkFinYear As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The error icon stays beside a control until the error text for that same control is reset,
    ''' so each check that sets it needs a matching reset.
    ''' </summary>
    Friend WithEvents epControlPanel As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' These popups share a type with the template menus above but are separate objects, so items
    ''' added to one menu never appear in another.
    ''' </summary>
    Friend WithEvents cmsESMSPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsCSMSPopup As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripMenuItem raises Click when chosen. Further items can nest under it through its
    ''' DropDownItems collection.
    ''' </summary>
    Friend WithEvents tsmiESMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkEnableBup As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ToolStripLabel cannot take focus, so on the strip it serves to display text rather than to
    ''' accept input.
    ''' </summary>
    Friend WithEvents tsptitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnSaveTitle As System.Windows.Forms.Button
    Friend WithEvents lblTaxNo As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Enter does not insert a line break in a single-line TextBox. Multi-line input needs
    ''' Multiline set, and AcceptsReturn as well when the form has an AcceptButton.
    ''' </summary>
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnReportPath As System.Windows.Forms.Button
    Friend WithEvents btnVerifyReport As System.Windows.Forms.Button
    Friend WithEvents btnSaveReport As System.Windows.Forms.Button
    Friend WithEvents txtReportPath As System.Windows.Forms.TextBox
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblSystemInformation As System.Windows.Forms.Label
    Friend WithEvents btnSystemCheck As System.Windows.Forms.Button
    Friend WithEvents txtEmpSMSsignature As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpSMSsignature As System.Windows.Forms.Label
    Friend WithEvents txtCusSmsSignature As System.Windows.Forms.TextBox
    Friend WithEvents lblCusSmsSignature As System.Windows.Forms.Label
    Friend WithEvents txtEmpMailSignature As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpMailSignature As System.Windows.Forms.Label
    Friend WithEvents txtCusMailSignature As System.Windows.Forms.TextBox
    Friend WithEvents lblCusMailSignature As System.Windows.Forms.Label
    Friend WithEvents lblMaxFileSize As System.Windows.Forms.Label
    ''' <summary>
    ''' Under Option Strict On, the String from Text cannot be assigned to a numeric variable
    ''' implicitly. Size and quota values need an explicit conversion; Integer.TryParse returns
    ''' False on empty or non-numeric input instead of throwing, so "" or "12a" can be rejected
    ''' cleanly.
    ''' </summary>
    Friend WithEvents txtMaxFileSize_FTP As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxFileSize_Dms As System.Windows.Forms.TextBox
    Friend WithEvents lblAttchMaxFileSize As System.Windows.Forms.Label
    Friend WithEvents txtDiskQuotaDms As System.Windows.Forms.TextBox
    Friend WithEvents lblDiskQuotaDMS As System.Windows.Forms.Label
    Friend WithEvents txtDiskQuotaFTP As System.Windows.Forms.TextBox
    Friend WithEvents lblDiskQuotaFTP As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox that shows a computed value can still be edited by the user unless ReadOnly is
    ''' set, so code reading it back cannot assume it still holds the computed number.
    ''' </summary>
    Friend WithEvents txtDiskUsedDMS As System.Windows.Forms.TextBox
    Friend WithEvents lblDiskUsedDMS As System.Windows.Forms.Label
    Friend WithEvents txtDiskUsedFTP As System.Windows.Forms.TextBox
    Friend WithEvents lblDiskUsedFtp As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' MaxLength defaults to 32767 and limits only typing, not text assigned from code or pasted
    ''' through code, so a length rule on saved notes must check the Text length itself.
    ''' </summary>
    Friend WithEvents txtThankYouNote As System.Windows.Forms.TextBox
    Friend WithEvents txtHeaderNote As System.Windows.Forms.TextBox
    Friend WithEvents btnQuotationThankyouNote As System.Windows.Forms.Button
    Friend WithEvents lblThankYouNote As System.Windows.Forms.Label
    Friend WithEvents lblHeaderNote As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.TextLength gives a note box's current character count without building a string. Any
    ''' count shown here is display text only and must be produced by code.
    ''' </summary>
    Friend WithEvents lblNotesCountThankYou As System.Windows.Forms.Label
    Friend WithEvents lblNotesCountHeader As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these Private, so only code of frmCpNew, in any of its partial
    ''' files, can reach them. They are not WithEvents, so no Handles clause can bind to their
    ''' events; any handlers would have to be attached with AddHandler.
    ''' </summary>
    Dim wo_CpAttachment As clsControlPanel.Attachment
    ''' <summary>
    ''' This field's name and type differ from the previous one only by a trailing S, so referencing
    ''' the wrong one is easy and still compiles whenever the members used exist on both types.
    ''' </summary>
    Dim wo_CpAttachmentS As clsControlPanel.AttachmentS

End Class
